<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class InventoryForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventoryForm))
        Me.CategoryList = New System.Windows.Forms.ListBox()
        Me.ItemList = New System.Windows.Forms.ListBox()
        Me.InventoryList = New System.Windows.Forms.ListBox()
        Me.LocationCombo = New System.Windows.Forms.ComboBox()
        Me.BackButton = New System.Windows.Forms.Button()
        Me.SeparatorPanel = New System.Windows.Forms.Panel()
        Me.LayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.ListsPanel = New System.Windows.Forms.Panel()
        Me.PromptLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.SearchBox = New System.Windows.Forms.TextBox()
        Me.NewItemLabel = New System.Windows.Forms.Label()
        Me.LocationLink = New System.Windows.Forms.LinkLabel()
        Me.CategoryHeaderLink = New System.Windows.Forms.LinkLabel()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.InventoryHeaderLink = New System.Windows.Forms.LinkLabel()
        Me.ItemHeaderLink = New System.Windows.Forms.LinkLabel()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.DeleteItemButton = New System.Windows.Forms.Button()
        Me.AddItemButton = New System.Windows.Forms.Button()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.ManageButton = New System.Windows.Forms.Button()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.HeadingLabel = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.QuickAddButton = New System.Windows.Forms.Button()
        Me.LayoutPanel.SuspendLayout()
        Me.ListsPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CategoryList
        '
        Me.CategoryList.FormattingEnabled = True
        Me.CategoryList.ItemHeight = 16
        Me.CategoryList.Location = New System.Drawing.Point(21, 95)
        Me.CategoryList.Name = StringStore.cbo
        Me.CategoryList.Size = New System.Drawing.Size(190, 324)
        Me.CategoryList.Sorted = True
        Me.CategoryList.TabIndex = 2
        '
        'ItemList
        '
        Me.ItemList.FormattingEnabled = True
        Me.ItemList.ItemHeight = 16
        Me.ItemList.Location = New System.Drawing.Point(209, 95)
        Me.ItemList.Name = StringStore.cbq
        Me.ItemList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ItemList.Size = New System.Drawing.Size(190, 324)
        Me.ItemList.Sorted = True
        Me.ItemList.TabIndex = 3
        '
        'InventoryList
        '
        Me.InventoryList.FormattingEnabled = True
        Me.InventoryList.ItemHeight = 16
        Me.InventoryList.Location = New System.Drawing.Point(2, 26)
        Me.InventoryList.Name = StringStore.cbs
        Me.InventoryList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.InventoryList.Size = New System.Drawing.Size(190, 324)
        Me.InventoryList.Sorted = True
        Me.InventoryList.TabIndex = 8
        '
        'LocationCombo
        '
        Me.LocationCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LocationCombo.Font = New System.Drawing.Font(StringStore.cbu, 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocationCombo.FormattingEnabled = True
        Me.LocationCombo.Location = New System.Drawing.Point(209, 18)
        Me.LocationCombo.Margin = New System.Windows.Forms.Padding(0)
        Me.LocationCombo.Name = StringStore.BB1AA
        Me.LocationCombo.Size = New System.Drawing.Size(190, 26)
        Me.LocationCombo.Sorted = True
        Me.LocationCombo.TabIndex = 2
        '
        'BackButton
        '
        Me.BackButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.BackButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BackButton.Font = New System.Drawing.Font(StringStore.CB1AA, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.Location = New System.Drawing.Point(589, 8)
        Me.BackButton.Name = StringStore.cbw
        Me.BackButton.Size = New System.Drawing.Size(80, 34)
        Me.BackButton.TabIndex = 1
        Me.BackButton.Text = "Back"
        '
        'SeparatorPanel
        '
        Me.SeparatorPanel.BackColor = System.Drawing.Color.White
        Me.SeparatorPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SeparatorPanel.Location = New System.Drawing.Point(0, 553)
        Me.SeparatorPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SeparatorPanel.Name = StringStore.cby
        Me.SeparatorPanel.Size = New System.Drawing.Size(692, 5)
        Me.SeparatorPanel.TabIndex = 1
        '
        'LayoutPanel
        '
        Me.LayoutPanel.AutoSize = True
        Me.LayoutPanel.ColumnCount = 1
        Me.LayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutPanel.Controls.Add(Me.ListsPanel, 0, 1)
        Me.LayoutPanel.Controls.Add(Me.SeparatorPanel, 0, 2)
        Me.LayoutPanel.Controls.Add(Me.ButtonPanel, 0, 3)
        Me.LayoutPanel.Controls.Add(Me.HeaderPanel, 0, 0)
        Me.LayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.LayoutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutPanel.Name = StringStore.cca
        Me.LayoutPanel.RowCount = 4
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.LayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.LayoutPanel.Size = New System.Drawing.Size(692, 608)
        Me.LayoutPanel.TabIndex = 7
        '
        'ListsPanel
        '
        Me.ListsPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ListsPanel.Controls.Add(Me.QuickAddButton)
        Me.ListsPanel.Controls.Add(Me.PromptLinkLabel)
        Me.ListsPanel.Controls.Add(Me.SearchBox)
        Me.ListsPanel.Controls.Add(Me.NewItemLabel)
        Me.ListsPanel.Controls.Add(Me.LocationCombo)
        Me.ListsPanel.Controls.Add(Me.CategoryList)
        Me.ListsPanel.Controls.Add(Me.LocationLink)
        Me.ListsPanel.Controls.Add(Me.CategoryHeaderLink)
        Me.ListsPanel.Controls.Add(Me.RightPanel)
        Me.ListsPanel.Controls.Add(Me.ItemHeaderLink)
        Me.ListsPanel.Controls.Add(Me.HintLabel)
        Me.ListsPanel.Controls.Add(Me.DeleteItemButton)
        Me.ListsPanel.Controls.Add(Me.AddItemButton)
        Me.ListsPanel.Controls.Add(Me.ItemList)
        Me.ListsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListsPanel.Location = New System.Drawing.Point(0, 75)
        Me.ListsPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ListsPanel.Name = StringStore.ccc
        Me.ListsPanel.Size = New System.Drawing.Size(692, 478)
        Me.ListsPanel.TabIndex = 1
        '
        'PromptLinkLabel
        '
        Me.PromptLinkLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.PromptLinkLabel.Font = New System.Drawing.Font(StringStore.cce, 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PromptLinkLabel.ForeColor = System.Drawing.Color.Black
        Me.PromptLinkLabel.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.PromptLinkLabel.LinkColor = System.Drawing.Color.Black
        Me.PromptLinkLabel.Location = New System.Drawing.Point(21, 438)
        Me.PromptLinkLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.PromptLinkLabel.Name = StringStore.ccg
        Me.PromptLinkLabel.Size = New System.Drawing.Size(103, 24)
        Me.PromptLinkLabel.TabIndex = 30
        Me.PromptLinkLabel.Text = StringStore.cci
        '
        'SearchBox
        '
        Me.SearchBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.SearchBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.SearchBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SearchBox.Location = New System.Drawing.Point(124, 440)
        Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchBox.Name = StringStore.cck
        Me.SearchBox.Size = New System.Drawing.Size(238, 23)
        Me.SearchBox.TabIndex = 29
        '
        'NewItemLabel
        '
        Me.NewItemLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NewItemLabel.Font = New System.Drawing.Font(StringStore.ccm, 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewItemLabel.ForeColor = System.Drawing.Color.Blue
        Me.NewItemLabel.Location = New System.Drawing.Point(355, 75)
        Me.NewItemLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.NewItemLabel.Name = StringStore.cco
        Me.NewItemLabel.Size = New System.Drawing.Size(40, 17)
        Me.NewItemLabel.TabIndex = 29
        Me.NewItemLabel.Text = "New"
        Me.NewItemLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LocationLink
        '
        Me.LocationLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.LocationLink.Font = New System.Drawing.Font(StringStore.BC1AA, 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LocationLink.ForeColor = System.Drawing.Color.Black
        Me.LocationLink.LinkColor = System.Drawing.Color.Black
        Me.LocationLink.Location = New System.Drawing.Point(21, 20)
        Me.LocationLink.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LocationLink.Name = StringStore.CC1AA
        Me.LocationLink.Size = New System.Drawing.Size(191, 24)
        Me.LocationLink.TabIndex = 18
        Me.LocationLink.Text = StringStore.ccq
        '
        'CategoryHeaderLink
        '
        Me.CategoryHeaderLink.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CategoryHeaderLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CategoryHeaderLink.Font = New System.Drawing.Font(StringStore.ccs, 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryHeaderLink.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.CategoryHeaderLink.Location = New System.Drawing.Point(21, 71)
        Me.CategoryHeaderLink.Name = StringStore.ccu
        Me.CategoryHeaderLink.Size = New System.Drawing.Size(190, 24)
        Me.CategoryHeaderLink.TabIndex = 15
        Me.CategoryHeaderLink.Text = StringStore.ccw
        '
        'RightPanel
        '
        Me.RightPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.RightPanel.Controls.Add(Me.InventoryHeaderLink)
        Me.RightPanel.Controls.Add(Me.InventoryList)
        Me.RightPanel.Location = New System.Drawing.Point(477, 69)
        Me.RightPanel.Name = StringStore.ccy
        Me.RightPanel.Size = New System.Drawing.Size(194, 352)
        Me.RightPanel.TabIndex = 8
        '
        'InventoryHeaderLink
        '
        Me.InventoryHeaderLink.BackColor = System.Drawing.Color.WhiteSmoke
        Me.InventoryHeaderLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InventoryHeaderLink.Font = New System.Drawing.Font(StringStore.cda, 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InventoryHeaderLink.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.InventoryHeaderLink.Location = New System.Drawing.Point(2, 2)
        Me.InventoryHeaderLink.Name = StringStore.cdc
        Me.InventoryHeaderLink.Size = New System.Drawing.Size(190, 24)
        Me.InventoryHeaderLink.TabIndex = 30
        Me.InventoryHeaderLink.Text = StringStore.cde
        '
        'ItemHeaderLink
        '
        Me.ItemHeaderLink.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ItemHeaderLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ItemHeaderLink.Font = New System.Drawing.Font(StringStore.cdg, 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemHeaderLink.LinkArea = New System.Windows.Forms.LinkArea(0, 0)
        Me.ItemHeaderLink.Location = New System.Drawing.Point(209, 71)
        Me.ItemHeaderLink.Name = StringStore.cdi
        Me.ItemHeaderLink.Size = New System.Drawing.Size(190, 24)
        Me.ItemHeaderLink.TabIndex = 16
        Me.ItemHeaderLink.Text = StringStore.BD1AA
        '
        'HintLabel
        '
        Me.HintLabel.Font = New System.Drawing.Font(StringStore.CD1AA, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HintLabel.Location = New System.Drawing.Point(405, 271)
        Me.HintLabel.Name = StringStore.cdk
        Me.HintLabel.Size = New System.Drawing.Size(66, 53)
        Me.HintLabel.TabIndex = 28
        Me.HintLabel.Text = StringStore.cdm
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DeleteItemButton
        '
        Me.DeleteItemButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.DeleteItemButton.Font = New System.Drawing.Font(StringStore.cdo, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteItemButton.Image = CType(resources.GetObject(StringStore.cdq), System.Drawing.Image)
        Me.DeleteItemButton.Location = New System.Drawing.Point(417, 229)
        Me.DeleteItemButton.Name = StringStore.cds
        Me.DeleteItemButton.Size = New System.Drawing.Size(42, 42)
        Me.DeleteItemButton.TabIndex = 6
        '
        'AddItemButton
        '
        Me.AddItemButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddItemButton.Font = New System.Drawing.Font(StringStore.cdu, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddItemButton.Image = CType(resources.GetObject(StringStore.cdw), System.Drawing.Image)
        Me.AddItemButton.Location = New System.Drawing.Point(417, 183)
        Me.AddItemButton.Name = StringStore.cdy
        Me.AddItemButton.Size = New System.Drawing.Size(42, 42)
        Me.AddItemButton.TabIndex = 5
        '
        'ButtonPanel
        '
        Me.ButtonPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ButtonPanel.Controls.Add(Me.ManageButton)
        Me.ButtonPanel.Controls.Add(Me.BackButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 558)
        Me.ButtonPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPanel.Name = StringStore.cea
        Me.ButtonPanel.Size = New System.Drawing.Size(692, 50)
        Me.ButtonPanel.TabIndex = 0
        '
        'ManageButton
        '
        Me.ManageButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ManageButton.Font = New System.Drawing.Font(StringStore.cec, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManageButton.Location = New System.Drawing.Point(477, 8)
        Me.ManageButton.Name = StringStore.BE1AA
        Me.ManageButton.Size = New System.Drawing.Size(106, 34)
        Me.ManageButton.TabIndex = 28
        Me.ManageButton.Text = StringStore.CE1AA
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.HeaderPanel.Controls.Add(Me.DescriptionLabel)
        Me.HeaderPanel.Controls.Add(Me.HeadingLabel)
        Me.HeaderPanel.Controls.Add(Me.LogoPictureBox)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HeaderPanel.Name = StringStore.cee
        Me.HeaderPanel.Size = New System.Drawing.Size(692, 75)
        Me.HeaderPanel.TabIndex = 0
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font(StringStore.ceg, 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(75, 38)
        Me.DescriptionLabel.Name = StringStore.cei
        Me.DescriptionLabel.Size = New System.Drawing.Size(596, 37)
        Me.DescriptionLabel.TabIndex = 7
        Me.DescriptionLabel.Text = StringStore.cek
        '
        'HeadingLabel
        '
        Me.HeadingLabel.AutoSize = True
        Me.HeadingLabel.Font = New System.Drawing.Font(StringStore.cem, 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeadingLabel.Location = New System.Drawing.Point(75, 12)
        Me.HeadingLabel.Name = StringStore.ceo
        Me.HeadingLabel.Size = New System.Drawing.Size(123, 17)
        Me.HeadingLabel.TabIndex = 6
        Me.HeadingLabel.Text = StringStore.ceq
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(ImageResources.BitmapResource10, System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(6, 6)
        Me.LogoPictureBox.Name = StringStore.ces
        Me.LogoPictureBox.Size = New System.Drawing.Size(64, 64)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPictureBox.TabIndex = 0
        Me.LogoPictureBox.TabStop = False
        '
        'QuickAddButton
        '
        Me.QuickAddButton.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.QuickAddButton.Font = New System.Drawing.Font(StringStore.ceu, 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuickAddButton.Image = CType(ImageResources.BitmapResource01, System.Drawing.Image)
        Me.QuickAddButton.Location = New System.Drawing.Point(365, 433)
        Me.QuickAddButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.QuickAddButton.Name = StringStore.cew
        Me.QuickAddButton.Size = New System.Drawing.Size(34, 34)
        Me.QuickAddButton.TabIndex = 49
        '
        'InventoryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BackButton
        Me.ClientSize = New System.Drawing.Size(692, 608)
        Me.Controls.Add(Me.LayoutPanel)
        Me.Font = New System.Drawing.Font(StringStore.BF1AA, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringStore.CF1AA
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringStore.cey
        Me.LayoutPanel.ResumeLayout(False)
        Me.ListsPanel.ResumeLayout(False)
        Me.ListsPanel.PerformLayout()
        Me.RightPanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CategoryList As System.Windows.Forms.ListBox
    Friend WithEvents ItemList As System.Windows.Forms.ListBox
    Friend WithEvents InventoryList As System.Windows.Forms.ListBox
    Friend WithEvents LocationCombo As System.Windows.Forms.ComboBox
    Friend WithEvents BackButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorPanel As System.Windows.Forms.Panel
    Friend WithEvents LayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListsPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents HeadingLabel As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DeleteItemButton As System.Windows.Forms.Button
    Friend WithEvents AddItemButton As System.Windows.Forms.Button
    Friend WithEvents CategoryHeaderLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ItemHeaderLink As System.Windows.Forms.LinkLabel
    Friend WithEvents LocationLink As System.Windows.Forms.LinkLabel
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents NewItemLabel As System.Windows.Forms.Label
    Friend WithEvents InventoryHeaderLink As System.Windows.Forms.LinkLabel
    Friend WithEvents ManageButton As System.Windows.Forms.Button
    Friend WithEvents PromptLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents QuickAddButton As System.Windows.Forms.Button
End Class
