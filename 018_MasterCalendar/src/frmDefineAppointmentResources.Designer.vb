Partial Class frmDefineAppointmentResources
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpResources As System.Windows.Forms.GroupBox
    Friend WithEvents dgDefineResources As System.Windows.Forms.DataGridView
    Friend WithEvents grpFilterCriteria As WIC.Windows.Common.GroupBox
    Friend WithEvents grpStatus As WIC.Windows.Common.GroupBox
    Friend WithEvents radInactive As WIC.Windows.Common.PreventRadioButtonChecked
    Friend WithEvents radActive As WIC.Windows.Common.PreventRadioButtonChecked
    Friend WithEvents radAll As WIC.Windows.Common.PreventRadioButtonChecked
    Friend WithEvents umeMoveDown As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeMoveUp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDefineAppointmentResources))
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.grpResources = New System.Windows.Forms.GroupBox
        Me.umeMoveDown = New Infragistics.Win.Misc.UltraButton
        Me.umeMoveUp = New Infragistics.Win.Misc.UltraButton
        Me.dgDefineResources = New System.Windows.Forms.DataGridView
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFilterCriteria = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpStatus = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radInactive = New WIC.Windows.Common.PreventRadioButtonChecked
        Me.radActive = New WIC.Windows.Common.PreventRadioButtonChecked
        Me.radAll = New WIC.Windows.Common.PreventRadioButtonChecked
        Me.btnSave = New System.Windows.Forms.Button
        Me.grpResources.SuspendLayout()
        CType(Me.dgDefineResources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFilterCriteria.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(104, 347)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(20, 347)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Tag = ""
        Me.btnAdd.Text = "&Add"
        '
        'grpResources
        '
        Me.grpResources.Controls.Add(Me.umeMoveDown)
        Me.grpResources.Controls.Add(Me.umeMoveUp)
        Me.grpResources.Controls.Add(Me.dgDefineResources)
        Me.grpResources.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpResources.Location = New System.Drawing.Point(12, 83)
        Me.grpResources.Name = "grpResources"
        Me.grpResources.Size = New System.Drawing.Size(667, 234)
        Me.grpResources.TabIndex = 0
        Me.grpResources.TabStop = False
        '
        'umeMoveDown
        '
        Me.umeMoveDown.Anchor = System.Windows.Forms.AnchorStyles.Right
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeMoveDown.Appearance = Appearance1
        Me.umeMoveDown.Location = New System.Drawing.Point(620, 126)
        Me.umeMoveDown.Name = "umeMoveDown"
        Me.umeMoveDown.Size = New System.Drawing.Size(30, 24)
        Me.umeMoveDown.TabIndex = 13
        '
        'umeMoveUp
        '
        Me.umeMoveUp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeMoveUp.Appearance = Appearance2
        Me.umeMoveUp.Location = New System.Drawing.Point(620, 76)
        Me.umeMoveUp.Name = "umeMoveUp"
        Me.umeMoveUp.Size = New System.Drawing.Size(30, 24)
        Me.umeMoveUp.TabIndex = 12
        '
        'dgDefineResources
        '
        Me.dgDefineResources.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dgDefineResources.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgDefineResources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDefineResources.Location = New System.Drawing.Point(6, 10)
        Me.dgDefineResources.MultiSelect = False
        Me.dgDefineResources.Name = "dgDefineResources"
        Me.dgDefineResources.ReadOnly = True
        Me.dgDefineResources.RowHeadersVisible = False
        Me.dgDefineResources.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDefineResources.Size = New System.Drawing.Size(600, 218)
        Me.dgDefineResources.TabIndex = 0
        Me.dgDefineResources.Tag = "AppointmentResource"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(188, 347)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(604, 347)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'grpFilterCriteria
        '
        Me.grpFilterCriteria.Controls.Add(Me.grpStatus)
        Me.grpFilterCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFilterCriteria.Location = New System.Drawing.Point(12, 0)
        Me.grpFilterCriteria.Name = "grpFilterCriteria"
        Me.grpFilterCriteria.Size = New System.Drawing.Size(667, 77)
        Me.grpFilterCriteria.TabIndex = 6
        Me.grpFilterCriteria.TabStop = False
        Me.grpFilterCriteria.Tag = "Filter"
        Me.grpFilterCriteria.Text = "Filter Criteria"
        '
        'grpStatus
        '
        Me.grpStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpStatus.Controls.Add(Me.radInactive)
        Me.grpStatus.Controls.Add(Me.radActive)
        Me.grpStatus.Controls.Add(Me.radAll)
        Me.grpStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStatus.Location = New System.Drawing.Point(25, 19)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(324, 48)
        Me.grpStatus.TabIndex = 4
        Me.grpStatus.TabStop = False
        Me.grpStatus.Tag = "Status"
        Me.grpStatus.Text = "Status"
        '
        'radInactive
        '
        Me.radInactive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.radInactive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radInactive.Location = New System.Drawing.Point(238, 16)
        Me.radInactive.Name = "radInactive"
        Me.radInactive.Size = New System.Drawing.Size(80, 24)
        Me.radInactive.TabIndex = 7
        Me.radInactive.Tag = "Inactive"
        Me.radInactive.Text = "Inactive"
        '
        'radActive
        '
        Me.radActive.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.radActive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radActive.Location = New System.Drawing.Point(120, 16)
        Me.radActive.Name = "radActive"
        Me.radActive.Size = New System.Drawing.Size(80, 24)
        Me.radActive.TabIndex = 6
        Me.radActive.Tag = "Active"
        Me.radActive.Text = "Active"
        '
        'radAll
        '
        Me.radAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.radAll.Checked = True
        Me.radAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAll.Location = New System.Drawing.Point(8, 16)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(80, 24)
        Me.radAll.TabIndex = 5
        Me.radAll.TabStop = True
        Me.radAll.Tag = "All"
        Me.radAll.Text = "All"
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(495, 347)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        '
        'frmDefineAppointmentResources
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(686, 382)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpFilterCriteria)
        Me.Controls.Add(Me.grpResources)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Define_Resources_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefineAppointmentResources"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.grpResources.ResumeLayout(False)
        CType(Me.dgDefineResources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFilterCriteria.ResumeLayout(False)
        Me.grpStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
