Option Strict On
Option Explicit On

Partial Class frmCounties
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents lblHealthCountyID As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpCounty As System.Windows.Forms.GroupBox
    Friend WithEvents lblFipsCodeVal As System.Windows.Forms.Label
    Friend WithEvents lblFipsCode As System.Windows.Forms.Label
    Friend WithEvents lblCountyName As System.Windows.Forms.Label
    Friend WithEvents lblHealthCountyIDVal As System.Windows.Forms.Label
    Friend WithEvents lblCountyNameVal As System.Windows.Forms.Label
    Friend WithEvents tvCounty As System.Windows.Forms.TreeView
    Friend WithEvents lblStateCodeVal As System.Windows.Forms.Label
    Friend WithEvents lblStateCode As System.Windows.Forms.Label
    Friend WithEvents ilOperations As System.Windows.Forms.ImageList
    Friend WithEvents tbOperations As System.Windows.Forms.ToolBar
    Friend WithEvents tbbAdd As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSeperator As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExpandAll As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbCollapseAll As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlCounties As System.Windows.Forms.Panel
    Friend WithEvents splCounty As System.Windows.Forms.Splitter
    Friend WithEvents lblAltitudeVal As System.Windows.Forms.Label
    Friend WithEvents lblAltitude As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ConfigurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.grpCounty = New System.Windows.Forms.GroupBox()
        Me.pnlCounties = New System.Windows.Forms.Panel()
        Me.lblAltitudeVal = New System.Windows.Forms.Label()
        Me.lblAltitude = New System.Windows.Forms.Label()
        Me.lblCountyName = New System.Windows.Forms.Label()
        Me.lblHealthCountyIDVal = New System.Windows.Forms.Label()
        Me.lblHealthCountyID = New System.Windows.Forms.Label()
        Me.lblCountyNameVal = New System.Windows.Forms.Label()
        Me.lblStateCodeVal = New System.Windows.Forms.Label()
        Me.lblStateCode = New System.Windows.Forms.Label()
        Me.lblFipsCodeVal = New System.Windows.Forms.Label()
        Me.lblFipsCode = New System.Windows.Forms.Label()
        Me.splCounty = New System.Windows.Forms.Splitter()
        Me.tvCounty = New System.Windows.Forms.TreeView()
        Me.ilOperations = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tbOperations = New System.Windows.Forms.ToolBar()
        Me.tbbAdd = New System.Windows.Forms.ToolBarButton()
        Me.tbbDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbbSeperator = New System.Windows.Forms.ToolBarButton()
        Me.tbbExpandAll = New System.Windows.Forms.ToolBarButton()
        Me.tbbCollapseAll = New System.Windows.Forms.ToolBarButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpCounty.SuspendLayout()
        Me.pnlCounties.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCounty
        '
        Me.grpCounty.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grpCounty.Controls.Add(Me.pnlCounties)
        Me.grpCounty.Controls.Add(Me.splCounty)
        Me.grpCounty.Controls.Add(Me.tvCounty)
        Me.grpCounty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCounty.Location = New System.Drawing.Point(8, 48)
        Me.grpCounty.Name = "grpCounty"
        Me.grpCounty.Size = New System.Drawing.Size(656, 336)
        Me.grpCounty.TabIndex = 3
        Me.grpCounty.TabStop = False
        '
        'pnlCounties
        '
        Me.pnlCounties.Controls.Add(Me.lblAltitudeVal)
        Me.pnlCounties.Controls.Add(Me.lblAltitude)
        Me.pnlCounties.Controls.Add(Me.lblCountyName)
        Me.pnlCounties.Controls.Add(Me.lblHealthCountyIDVal)
        Me.pnlCounties.Controls.Add(Me.lblHealthCountyID)
        Me.pnlCounties.Controls.Add(Me.lblCountyNameVal)
        Me.pnlCounties.Controls.Add(Me.lblStateCodeVal)
        Me.pnlCounties.Controls.Add(Me.lblStateCode)
        Me.pnlCounties.Controls.Add(Me.lblFipsCodeVal)
        Me.pnlCounties.Controls.Add(Me.lblFipsCode)
        Me.pnlCounties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCounties.Location = New System.Drawing.Point(255, 16)
        Me.pnlCounties.Name = "pnlCounties"
        Me.pnlCounties.Size = New System.Drawing.Size(398, 317)
        Me.pnlCounties.TabIndex = 37
        '
        'lblAltitudeVal
        '
        Me.lblAltitudeVal.AutoSize = True
        Me.lblAltitudeVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAltitudeVal.Location = New System.Drawing.Point(138, 128)
        Me.lblAltitudeVal.Name = "lblAltitudeVal"
        Me.lblAltitudeVal.Size = New System.Drawing.Size(0, 16)
        Me.lblAltitudeVal.TabIndex = 37
        Me.lblAltitudeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAltitude
        '
        Me.lblAltitude.Location = New System.Drawing.Point(8, 128)
        Me.lblAltitude.Name = "lblAltitude"
        Me.lblAltitude.Size = New System.Drawing.Size(122, 16)
        Me.lblAltitude.TabIndex = 36
        Me.lblAltitude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCountyName
        '
        Me.lblCountyName.AutoSize = CType(ConfigurationAppSettings.GetValue("lblCountyName.AutoSize", GetType(System.Boolean)), Boolean)
        Me.lblCountyName.Location = New System.Drawing.Point(8, 44)
        Me.lblCountyName.Name = "lblCountyName"
        Me.lblCountyName.Size = New System.Drawing.Size(122, 16)
        Me.lblCountyName.TabIndex = 30
        Me.lblCountyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHealthCountyIDVal
        '
        Me.lblHealthCountyIDVal.AutoSize = True
        Me.lblHealthCountyIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHealthCountyIDVal.Location = New System.Drawing.Point(138, 16)
        Me.lblHealthCountyIDVal.Name = "lblHealthCountyIDVal"
        Me.lblHealthCountyIDVal.Size = New System.Drawing.Size(0, 16)
        Me.lblHealthCountyIDVal.TabIndex = 29
        Me.lblHealthCountyIDVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHealthCountyID
        '
        Me.lblHealthCountyID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHealthCountyID.Location = New System.Drawing.Point(8, 16)
        Me.lblHealthCountyID.Name = "lblHealthCountyID"
        Me.lblHealthCountyID.Size = New System.Drawing.Size(124, 16)
        Me.lblHealthCountyID.TabIndex = 28
        Me.lblHealthCountyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCountyNameVal
        '
        Me.lblCountyNameVal.AutoSize = True
        Me.lblCountyNameVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCountyNameVal.Location = New System.Drawing.Point(138, 44)
        Me.lblCountyNameVal.Name = "lblCountyNameVal"
        Me.lblCountyNameVal.Size = New System.Drawing.Size(0, 16)
        Me.lblCountyNameVal.TabIndex = 31
        Me.lblCountyNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateCodeVal
        '
        Me.lblStateCodeVal.AutoSize = True
        Me.lblStateCodeVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateCodeVal.Location = New System.Drawing.Point(138, 100)
        Me.lblStateCodeVal.Name = "lblStateCodeVal"
        Me.lblStateCodeVal.Size = New System.Drawing.Size(0, 16)
        Me.lblStateCodeVal.TabIndex = 35
        Me.lblStateCodeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateCode
        '
        Me.lblStateCode.Location = New System.Drawing.Point(8, 100)
        Me.lblStateCode.Name = "lblStateCode"
        Me.lblStateCode.Size = New System.Drawing.Size(122, 16)
        Me.lblStateCode.TabIndex = 34
        Me.lblStateCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFipsCodeVal
        '
        Me.lblFipsCodeVal.AutoSize = True
        Me.lblFipsCodeVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFipsCodeVal.Location = New System.Drawing.Point(138, 72)
        Me.lblFipsCodeVal.Name = "lblFipsCodeVal"
        Me.lblFipsCodeVal.Size = New System.Drawing.Size(0, 16)
        Me.lblFipsCodeVal.TabIndex = 33
        Me.lblFipsCodeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFipsCode
        '
        Me.lblFipsCode.Location = New System.Drawing.Point(8, 72)
        Me.lblFipsCode.Name = "lblFipsCode"
        Me.lblFipsCode.Size = New System.Drawing.Size(122, 16)
        Me.lblFipsCode.TabIndex = 32
        Me.lblFipsCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'splCounty
        '
        Me.splCounty.Location = New System.Drawing.Point(251, 16)
        Me.splCounty.Name = "splCounty"
        Me.splCounty.Size = New System.Drawing.Size(4, 317)
        Me.splCounty.TabIndex = 36
        Me.splCounty.TabStop = False
        '
        'tvCounty
        '
        Me.tvCounty.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvCounty.HideSelection = False
        Me.tvCounty.ImageIndex = -1
        Me.tvCounty.Location = New System.Drawing.Point(3, 16)
        Me.tvCounty.Name = "tvCounty"
        Me.tvCounty.SelectedImageIndex = -1
        Me.tvCounty.Size = New System.Drawing.Size(248, 317)
        Me.tvCounty.TabIndex = 4
        '
        'ilOperations
        '
        Me.ilOperations.ImageSize = New System.Drawing.Size(24, 24)
        Me.ilOperations.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(344, 400)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "&Add..."
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(424, 400)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Text = "&Edit..."
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(508, 400)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(588, 400)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 8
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
        Me.tbOperations.TabIndex = 9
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
        'frmCounties
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(674, 436)
        Me.Controls.Add(Me.tbOperations)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.grpCounty)
        Me.Controls.Add(Me.btnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Counties_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCounties"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpCounty.ResumeLayout(False)
        Me.pnlCounties.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
