<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListLocationsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents ListContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackButton As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.MiddlePanel = New System.Windows.Forms.Panel()
        Me.MoveLabel = New System.Windows.Forms.Label()
        Me.SourceList = New System.Windows.Forms.ListView()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.TargetList = New System.Windows.Forms.ListView()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.IconBox = New System.Windows.Forms.PictureBox()
        Me.ListContextMenu.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.MiddlePanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListContextMenu
        '
        Me.ListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMenuItem, Me.RemoveMenuItem, Me.EditMenuItem})
        Me.ListContextMenu.Name = StringStore.CH1AA
        Me.ListContextMenu.Size = New System.Drawing.Size(122, 70)
        '
        'AddMenuItem
        '
        Me.AddMenuItem.Name = StringStore.cgm
        Me.AddMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.AddMenuItem.Text = StringStore.cgo
        '
        'RemoveMenuItem
        '
        Me.RemoveMenuItem.Name = StringStore.cgq
        Me.RemoveMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.RemoveMenuItem.Text = StringStore.cgs
        '
        'EditMenuItem
        '
        Me.EditMenuItem.Name = StringStore.cgu
        Me.EditMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.EditMenuItem.Text = StringStore.cgw
        '
        'BackButton
        '
        Me.BackButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BackButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BackButton.Font = New System.Drawing.Font(StringStore.cgy, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.Location = New System.Drawing.Point(476, 8)
        Me.BackButton.Name = StringStore.cha
        Me.BackButton.Size = New System.Drawing.Size(80, 34)
        Me.BackButton.TabIndex = 1
        Me.BackButton.Text = "Back"
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.White
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.Location = New System.Drawing.Point(0, 452)
        Me.BottomPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.BottomPanel.Name = StringStore.chc
        Me.BottomPanel.Size = New System.Drawing.Size(572, 5)
        Me.BottomPanel.TabIndex = 1
        '
        'MainLayout
        '
        Me.MainLayout.AutoSize = True
        Me.MainLayout.ColumnCount = 1
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.Controls.Add(Me.MiddlePanel, 0, 1)
        Me.MainLayout.Controls.Add(Me.BottomPanel, 0, 2)
        Me.MainLayout.Controls.Add(Me.ButtonPanel, 0, 3)
        Me.MainLayout.Controls.Add(Me.HeaderPanel, 0, 0)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.MainLayout.Name = StringStore.che
        Me.MainLayout.RowCount = 4
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.MainLayout.Size = New System.Drawing.Size(572, 507)
        Me.MainLayout.TabIndex = 8
        '
        'MiddlePanel
        '
        Me.MiddlePanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.MiddlePanel.Controls.Add(Me.MoveLabel)
        Me.MiddlePanel.Controls.Add(Me.SourceList)
        Me.MiddlePanel.Controls.Add(Me.RemoveButton)
        Me.MiddlePanel.Controls.Add(Me.AddButton)
        Me.MiddlePanel.Controls.Add(Me.TargetList)
        Me.MiddlePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MiddlePanel.Location = New System.Drawing.Point(0, 75)
        Me.MiddlePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.MiddlePanel.Name = StringStore.BA2AA
        Me.MiddlePanel.Size = New System.Drawing.Size(572, 377)
        Me.MiddlePanel.TabIndex = 1
        '
        'MoveLabel
        '
        Me.MoveLabel.Font = New System.Drawing.Font(StringStore.CA2AA, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoveLabel.Location = New System.Drawing.Point(246, 227)
        Me.MoveLabel.Name = StringStore.chg
        Me.MoveLabel.Size = New System.Drawing.Size(68, 53)
        Me.MoveLabel.TabIndex = 29
        Me.MoveLabel.Text = StringStore.chi
        Me.MoveLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SourceList
        '
        Me.SourceList.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.SourceList.Font = New System.Drawing.Font(StringStore.chk, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceList.FullRowSelect = True
        Me.SourceList.GridLines = True
        Me.SourceList.HideSelection = False
        Me.SourceList.Location = New System.Drawing.Point(29, 17)
        Me.SourceList.Margin = New System.Windows.Forms.Padding(0)
        Me.SourceList.Name = StringStore.chm
        Me.SourceList.Size = New System.Drawing.Size(214, 346)
        Me.SourceList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.SourceList.TabIndex = 2
        Me.SourceList.UseCompatibleStateImageBehavior = False
        Me.SourceList.View = System.Windows.Forms.View.Details
        '
        'RemoveButton
        '
        Me.RemoveButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RemoveButton.Font = New System.Drawing.Font(StringStore.cho, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveButton.Image = ImageResources.BitmapResource03
        Me.RemoveButton.Location = New System.Drawing.Point(258, 182)
        Me.RemoveButton.Name = StringStore.chq
        Me.RemoveButton.Size = New System.Drawing.Size(42, 42)
        Me.RemoveButton.TabIndex = 4
        '
        'AddButton
        '
        Me.AddButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AddButton.Font = New System.Drawing.Font(StringStore.chs, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Image = ImageResources.BitmapResource09
        Me.AddButton.Location = New System.Drawing.Point(258, 134)
        Me.AddButton.Name = StringStore.chu
        Me.AddButton.Size = New System.Drawing.Size(42, 42)
        Me.AddButton.TabIndex = 3
        '
        'TargetList
        '
        Me.TargetList.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.TargetList.ContextMenuStrip = Me.ListContextMenu
        Me.TargetList.Font = New System.Drawing.Font(StringStore.chw, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TargetList.FullRowSelect = True
        Me.TargetList.GridLines = True
        Me.TargetList.HideSelection = False
        Me.TargetList.Location = New System.Drawing.Point(317, 17)
        Me.TargetList.Margin = New System.Windows.Forms.Padding(0)
        Me.TargetList.Name = StringStore.chy
        Me.TargetList.Size = New System.Drawing.Size(214, 346)
        Me.TargetList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.TargetList.TabIndex = 5
        Me.TargetList.UseCompatibleStateImageBehavior = False
        Me.TargetList.View = System.Windows.Forms.View.Details
        '
        'ButtonPanel
        '
        Me.ButtonPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ButtonPanel.Controls.Add(Me.BackButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 457)
        Me.ButtonPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPanel.Name = StringStore.B02AA
        Me.ButtonPanel.Size = New System.Drawing.Size(572, 50)
        Me.ButtonPanel.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Controls.Add(Me.DescriptionLabel)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Controls.Add(Me.IconBox)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HeaderPanel.Name = StringStore.C02AA
        Me.HeaderPanel.Size = New System.Drawing.Size(572, 75)
        Me.HeaderPanel.TabIndex = 0
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font(StringStore.cia, 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(75, 38)
        Me.DescriptionLabel.Name = StringStore.cic
        Me.DescriptionLabel.Size = New System.Drawing.Size(497, 37)
        Me.DescriptionLabel.TabIndex = 7
        Me.DescriptionLabel.Text = StringStore.cie
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font(StringStore.cig, 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(75, 12)
        Me.TitleLabel.Name = StringStore.cii
        Me.TitleLabel.Size = New System.Drawing.Size(82, 17)
        Me.TitleLabel.TabIndex = 6
        Me.TitleLabel.Text = StringStore.cik
        '
        'IconBox
        '
        Me.IconBox.Image = ImageResources.BitmapResource11
        Me.IconBox.Location = New System.Drawing.Point(6, 6)
        Me.IconBox.Name = StringStore.cim
        Me.IconBox.Size = New System.Drawing.Size(64, 64)
        Me.IconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconBox.TabIndex = 0
        Me.IconBox.TabStop = False
        '
        'ListLocationsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BackButton
        Me.ClientSize = New System.Drawing.Size(572, 507)
        Me.Controls.Add(Me.MainLayout)
        Me.Font = New System.Drawing.Font(StringStore.cio, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringStore.ciq
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringStore.cis
        Me.ListContextMenu.ResumeLayout(False)
        Me.MainLayout.ResumeLayout(False)
        Me.MiddlePanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MiddlePanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents IconBox As System.Windows.Forms.PictureBox
    Friend WithEvents TargetList As System.Windows.Forms.ListView
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents SourceList As System.Windows.Forms.ListView
    Friend WithEvents AddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveLabel As System.Windows.Forms.Label
End Class
