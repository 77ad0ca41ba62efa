Partial Class frmFoodPackages
	Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
		Me.grpCounty = New System.Windows.Forms.GroupBox
		Me.lblQuantityVal = New System.Windows.Forms.Label
		Me.lblWicVal = New System.Windows.Forms.Label
		Me.lblDescriptionVal = New System.Windows.Forms.Label
		Me.lblIDVal = New System.Windows.Forms.Label
		Me.lblID = New System.Windows.Forms.Label
		Me.lblQuantity = New System.Windows.Forms.Label
		Me.lblDescription = New System.Windows.Forms.Label
		Me.lblWICCategory = New System.Windows.Forms.Label
		Me.tvFoodPackage = New System.Windows.Forms.TreeView
		Me.ilOperations = New System.Windows.Forms.ImageList(Me.components)
		Me.btnAdd = New System.Windows.Forms.Button
		Me.btnEdit = New System.Windows.Forms.Button
		Me.btnDelete = New System.Windows.Forms.Button
		Me.btnClose = New System.Windows.Forms.Button
		Me.tbOperations = New System.Windows.Forms.ToolBar
		Me.tbbAdd = New System.Windows.Forms.ToolBarButton
		Me.tbbDelete = New System.Windows.Forms.ToolBarButton
		Me.tbbSeperator = New System.Windows.Forms.ToolBarButton
		Me.tbbExpandAll = New System.Windows.Forms.ToolBarButton
		Me.tbbCollapseAll = New System.Windows.Forms.ToolBarButton
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.btnPreview = New System.Windows.Forms.Button
		Me.grpCounty.SuspendLayout()
		Me.SuspendLayout()
		'
		'grpCounty
		'
		Me.grpCounty.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
		Me.grpCounty.Controls.Add(Me.lblQuantityVal)
		Me.grpCounty.Controls.Add(Me.lblWicVal)
		Me.grpCounty.Controls.Add(Me.lblDescriptionVal)
		Me.grpCounty.Controls.Add(Me.lblIDVal)
		Me.grpCounty.Controls.Add(Me.lblID)
		Me.grpCounty.Controls.Add(Me.lblQuantity)
		Me.grpCounty.Controls.Add(Me.lblDescription)
		Me.grpCounty.Controls.Add(Me.lblWICCategory)
		Me.grpCounty.Controls.Add(Me.tvFoodPackage)
		Me.grpCounty.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.grpCounty.Location = New System.Drawing.Point(8, 48)
		Me.grpCounty.Name = "grpCounty"
		Me.grpCounty.Size = New System.Drawing.Size(688, 336)
		Me.grpCounty.TabIndex = 3
		Me.grpCounty.TabStop = False
		'
		'lblQuantityVal
		'
		Me.lblQuantityVal.Location = New System.Drawing.Point(464, 144)
		Me.lblQuantityVal.Name = "lblQuantityVal"
		Me.lblQuantityVal.Size = New System.Drawing.Size(136, 24)
		Me.lblQuantityVal.TabIndex = 44
		'
		'lblWicVal
		'
		Me.lblWicVal.Location = New System.Drawing.Point(464, 112)
		Me.lblWicVal.Name = "lblWicVal"
		Me.lblWicVal.Size = New System.Drawing.Size(216, 24)
		Me.lblWicVal.TabIndex = 43
		'
		'lblDescriptionVal
		'
		Me.lblDescriptionVal.Location = New System.Drawing.Point(464, 80)
		Me.lblDescriptionVal.Name = "lblDescriptionVal"
		Me.lblDescriptionVal.Size = New System.Drawing.Size(216, 24)
		Me.lblDescriptionVal.TabIndex = 42
		'
		'lblIDVal
		'
		Me.lblIDVal.Location = New System.Drawing.Point(464, 48)
		Me.lblIDVal.Name = "lblIDVal"
		Me.lblIDVal.Size = New System.Drawing.Size(72, 24)
		Me.lblIDVal.TabIndex = 41
		'
		'lblID
		'
		Me.lblID.Location = New System.Drawing.Point(280, 48)
		Me.lblID.Name = "lblID"
		Me.lblID.Size = New System.Drawing.Size(176, 24)
		Me.lblID.TabIndex = 40
		Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblQuantity
		'
		Me.lblQuantity.Location = New System.Drawing.Point(280, 144)
		Me.lblQuantity.Name = "lblQuantity"
		Me.lblQuantity.Size = New System.Drawing.Size(176, 24)
		Me.lblQuantity.TabIndex = 39
		Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblDescription
		'
		Me.lblDescription.AutoSize = CType(appSettings.GetValue("lblCountyName.AutoSize", GetType(Boolean)), Boolean)
		Me.lblDescription.Location = New System.Drawing.Point(280, 80)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Size = New System.Drawing.Size(176, 24)
		Me.lblDescription.TabIndex = 37
		Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblWICCategory
		'
		Me.lblWICCategory.Location = New System.Drawing.Point(280, 112)
		Me.lblWICCategory.Name = "lblWICCategory"
		Me.lblWICCategory.Size = New System.Drawing.Size(176, 24)
		Me.lblWICCategory.TabIndex = 38
		Me.lblWICCategory.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'tvFoodPackage
		'
		Me.tvFoodPackage.Dock = System.Windows.Forms.DockStyle.Left
		Me.tvFoodPackage.HideSelection = False
		Me.tvFoodPackage.ImageIndex = -1
		Me.tvFoodPackage.Location = New System.Drawing.Point(3, 16)
		Me.tvFoodPackage.Name = "tvFoodPackage"
		Me.tvFoodPackage.SelectedImageIndex = -1
		Me.tvFoodPackage.Size = New System.Drawing.Size(269, 317)
		Me.tvFoodPackage.TabIndex = 4
		'
		'ilOperations
		'
		Me.ilOperations.ImageSize = New System.Drawing.Size(24, 24)
		Me.ilOperations.TransparentColor = System.Drawing.Color.Transparent
		'
		'btnAdd
		'
		Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnAdd.Location = New System.Drawing.Point(383, 400)
		Me.btnAdd.Name = "btnAdd"
		Me.btnAdd.TabIndex = 6
		Me.btnAdd.Text = "&Add..."
		'
		'btnEdit
		'
		Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnEdit.Location = New System.Drawing.Point(463, 400)
		Me.btnEdit.Name = "btnEdit"
		Me.btnEdit.TabIndex = 7
		Me.btnEdit.Text = "&Edit..."
		'
		'btnDelete
		'
		Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnDelete.Location = New System.Drawing.Point(543, 400)
		Me.btnDelete.Name = "btnDelete"
		Me.btnDelete.TabIndex = 8
		Me.btnDelete.Text = "&Delete"
		'
		'btnClose
		'
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnClose.Location = New System.Drawing.Point(621, 400)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.TabIndex = 9
		Me.btnClose.Text = "Close"
		'
		'tbOperations
		'
		Me.tbOperations.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbAdd, Me.tbbDelete, Me.tbbSeperator, Me.tbbExpandAll, Me.tbbCollapseAll})
		Me.tbOperations.ButtonSize = New System.Drawing.Size(24, 24)
		Me.tbOperations.Dock = System.Windows.Forms.DockStyle.None
		Me.tbOperations.DropDownArrows = True
		Me.tbOperations.ImageList = Me.ilOperations
		Me.tbOperations.Location = New System.Drawing.Point(0, 0)
		Me.tbOperations.Name = "tbOperations"
		Me.tbOperations.ShowToolTips = True
		Me.tbOperations.Size = New System.Drawing.Size(680, 36)
		Me.tbOperations.TabIndex = 10
		'
		'tbbAdd
		'
		Me.tbbAdd.ToolTipText = "Add Record"
		'
		'tbbDelete
		'
		Me.tbbDelete.ToolTipText = "Delete Record"
		'
		'tbbSeperator
		'
		Me.tbbSeperator.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbExpandAll
		'
		Me.tbbExpandAll.ToolTipText = "Expand All"
		'
		'tbbCollapseAll
		'
		Me.tbbCollapseAll.ToolTipText = "Collapse All"
		'
		'btnPreview
		'
		Me.btnPreview.Enabled = False
		Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnPreview.Location = New System.Drawing.Point(8, 400)
		Me.btnPreview.Name = "btnPreview"
		Me.btnPreview.Size = New System.Drawing.Size(72, 23)
		Me.btnPreview.TabIndex = 5
		Me.btnPreview.Text = "&Preview..."
		'
		'frmFoodPackages
		'
		Me.AcceptButton = Me.btnClose
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(704, 440)
		Me.Controls.Add(Me.btnPreview)
		Me.Controls.Add(Me.tbOperations)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnDelete)
		Me.Controls.Add(Me.btnEdit)
		Me.Controls.Add(Me.grpCounty)
		Me.Controls.Add(Me.btnAdd)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Default_Food_Packages_SCREEN.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFoodPackages"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.grpCounty.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	' ---------------------------------------------------------------------  
	' Implement button groups and associated methods
	' ---------------------------------------------------------------------
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents btnEdit As System.Windows.Forms.Button
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button

	' ---------------------------------------------------------------------  
	' Class level declarations
	' ---------------------------------------------------------------------
	Friend WithEvents grpCounty As System.Windows.Forms.GroupBox
	Friend WithEvents tvFoodPackage As System.Windows.Forms.TreeView
	Friend WithEvents ilOperations As System.Windows.Forms.ImageList
	Friend WithEvents tbOperations As System.Windows.Forms.ToolBar
	Friend WithEvents tbbAdd As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbDelete As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbSeperator As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbExpandAll As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbCollapseAll As System.Windows.Forms.ToolBarButton
	Friend WithEvents lblQuantity As System.Windows.Forms.Label
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents lblWICCategory As System.Windows.Forms.Label
	Friend WithEvents lblID As System.Windows.Forms.Label
	Friend WithEvents lblIDVal As System.Windows.Forms.Label
	Friend WithEvents lblDescriptionVal As System.Windows.Forms.Label
	Friend WithEvents lblWicVal As System.Windows.Forms.Label
	Friend WithEvents lblQuantityVal As System.Windows.Forms.Label
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents btnPreview As System.Windows.Forms.Button

#End Region

End Class
