Partial Class frmFoodItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuFoodItems As System.Windows.Forms.MainMenu
    Friend WithEvents grpFoodItems As System.Windows.Forms.GroupBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents umeMoveDown As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeMoveUp As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As HelpProvider

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.mnuFoodItems = New System.Windows.Forms.MainMenu(Me.components)
        Me.grpFoodItems = New System.Windows.Forms.GroupBox()
        Me.umeMoveDown = New Infragistics.Win.Misc.UltraButton()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.umeMoveUp = New Infragistics.Win.Misc.UltraButton()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFoodCategory = New WIC.Windows.Common.LabelControl()
        Me.cboFoodCategory = New System.Windows.Forms.ComboBox()
        Me.grpStatus = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radInactive = New WIC.Windows.Common.PreventRadioButtonChecked()
        Me.radActive = New WIC.Windows.Common.PreventRadioButtonChecked()
        Me.radAll = New WIC.Windows.Common.PreventRadioButtonChecked()
        Me.grpFilterCriteria = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpFoodItems.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStatus.SuspendLayout()
        Me.grpFilterCriteria.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFoodItems
        '
        Me.grpFoodItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFoodItems.Controls.Add(Me.umeMoveDown)
        Me.grpFoodItems.Controls.Add(Me.dgv)
        Me.grpFoodItems.Controls.Add(Me.umeMoveUp)
        Me.grpFoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodItems.Location = New System.Drawing.Point(9, 134)
        Me.grpFoodItems.Name = "grpFoodItems"
        Me.grpFoodItems.Padding = New System.Windows.Forms.Padding(8)
        Me.grpFoodItems.Size = New System.Drawing.Size(721, 278)
        Me.grpFoodItems.TabIndex = 8
        Me.grpFoodItems.TabStop = False
        Me.grpFoodItems.Text = "Food Items"
        '
        'umeMoveDown
        '
        Me.umeMoveDown.Anchor = System.Windows.Forms.AnchorStyles.Right
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeMoveDown.Appearance = Appearance1
        Me.umeMoveDown.Location = New System.Drawing.Point(680, 156)
        Me.umeMoveDown.Name = "umeMoveDown"
        Me.umeMoveDown.Size = New System.Drawing.Size(30, 24)
        Me.umeMoveDown.TabIndex = 11
        '
        'dgv
        '
        Me.dgv.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(5, 21)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(666, 249)
        Me.dgv.TabIndex = 9
        '
        'umeMoveUp
        '
        Me.umeMoveUp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeMoveUp.Appearance = Appearance2
        Me.umeMoveUp.Location = New System.Drawing.Point(680, 106)
        Me.umeMoveUp.Name = "umeMoveUp"
        Me.umeMoveUp.Size = New System.Drawing.Size(30, 24)
        Me.umeMoveUp.TabIndex = 10
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(86, 428)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "&Edit"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(655, 427)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(6, 428)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "&Add"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(167, 428)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "&Delete"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.Location = New System.Drawing.Point(304, 431)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(204, 20)
        Me.txtFilter.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(257, 434)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Search"
        '
        'lblFoodCategory
        '
        Me.lblFoodCategory.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFoodCategory.Location = New System.Drawing.Point(67, 30)
        Me.lblFoodCategory.Name = "lblFoodCategory"
        Me.lblFoodCategory.Size = New System.Drawing.Size(145, 20)
        Me.lblFoodCategory.TabIndex = 1
        Me.lblFoodCategory.Text = "Base Food Category"
        Me.lblFoodCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFoodCategory
        '
        Me.cboFoodCategory.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboFoodCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoodCategory.FormattingEnabled = True
        Me.cboFoodCategory.Location = New System.Drawing.Point(218, 29)
        Me.cboFoodCategory.Name = "cboFoodCategory"
        Me.cboFoodCategory.Size = New System.Drawing.Size(281, 21)
        Me.cboFoodCategory.TabIndex = 3
        '
        'grpStatus
        '
        Me.grpStatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpStatus.Controls.Add(Me.radInactive)
        Me.grpStatus.Controls.Add(Me.radActive)
        Me.grpStatus.Controls.Add(Me.radAll)
        Me.grpStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStatus.Location = New System.Drawing.Point(175, 71)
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
        'grpFilterCriteria
        '
        Me.grpFilterCriteria.Controls.Add(Me.cboFoodCategory)
        Me.grpFilterCriteria.Controls.Add(Me.grpStatus)
        Me.grpFilterCriteria.Controls.Add(Me.lblFoodCategory)
        Me.grpFilterCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFilterCriteria.Location = New System.Drawing.Point(9, 3)
        Me.grpFilterCriteria.Name = "grpFilterCriteria"
        Me.grpFilterCriteria.Size = New System.Drawing.Size(721, 125)
        Me.grpFilterCriteria.TabIndex = 0
        Me.grpFilterCriteria.TabStop = False
        Me.grpFilterCriteria.Tag = "Filter"
        Me.grpFilterCriteria.Text = "Filter Criteria"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(544, 428)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Tag = "Save"
        Me.btnSave.Text = "&Save"
        '
        'frmFoodItems
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(737, 466)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpFilterCriteria)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpFoodItems)
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Food_Items_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(753, 504)
        Me.Name = "frmFoodItems"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Food Items"
        Me.grpFoodItems.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStatus.ResumeLayout(False)
        Me.grpFilterCriteria.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFoodCategory As WIC.Windows.Common.LabelControl
    Friend WithEvents cboFoodCategory As System.Windows.Forms.ComboBox
    Friend WithEvents grpStatus As WIC.Windows.Common.GroupBox
    Friend WithEvents radActive As WIC.Windows.Common.PreventRadioButtonChecked
    Friend WithEvents radAll As WIC.Windows.Common.PreventRadioButtonChecked
    Friend WithEvents radInactive As WIC.Windows.Common.PreventRadioButtonChecked
    Friend WithEvents grpFilterCriteria As WIC.Windows.Common.GroupBox
End Class
