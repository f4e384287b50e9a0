<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormState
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
        Me.TopPanel = New System.Windows.Forms.Panel()
        Me.InventoryButton = New System.Windows.Forms.Button()
        Me.FieldLabel = New System.Windows.Forms.Label()
        Me.FieldCombo = New System.Windows.Forms.ComboBox()
        Me.ReportView = New EasyInventory.ReportView()
        Me.TopPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopPanel
        '
        Me.TopPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TopPanel.Controls.Add(Me.InventoryButton)
        Me.TopPanel.Controls.Add(Me.FieldLabel)
        Me.TopPanel.Controls.Add(Me.FieldCombo)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Name = "TopPanel"
        Me.TopPanel.Size = New System.Drawing.Size(760, 48)
        Me.TopPanel.TabIndex = 0
        '
        'InventoryButton
        '
        Me.InventoryButton.Location = New System.Drawing.Point(12, 8)
        Me.InventoryButton.Name = "InventoryButton"
        Me.InventoryButton.Size = New System.Drawing.Size(110, 32)
        Me.InventoryButton.TabIndex = 0
        Me.InventoryButton.Text = "Inventory"
        '
        'FieldLabel
        '
        Me.FieldLabel.Location = New System.Drawing.Point(150, 15)
        Me.FieldLabel.Name = "FieldLabel"
        Me.FieldLabel.Size = New System.Drawing.Size(70, 20)
        Me.FieldLabel.Text = "Group by"
        '
        'FieldCombo
        '
        Me.FieldCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FieldCombo.Location = New System.Drawing.Point(220, 12)
        Me.FieldCombo.Name = "FieldCombo"
        Me.FieldCombo.Size = New System.Drawing.Size(150, 24)
        Me.FieldCombo.TabIndex = 1
        '
        'ReportView
        '
        Me.ReportView.BackColor = System.Drawing.Color.White
        Me.ReportView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportView.Name = "ReportView"
        Me.ReportView.TabIndex = 2
        '
        'FormState
        '
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.ReportView)
        Me.Controls.Add(Me.TopPanel)
        Me.Name = "FormState"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TopPanel As System.Windows.Forms.Panel
    Friend WithEvents InventoryButton As System.Windows.Forms.Button
    Friend WithEvents FieldLabel As System.Windows.Forms.Label
    Friend WithEvents FieldCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ReportView As EasyInventory.ReportView
End Class
