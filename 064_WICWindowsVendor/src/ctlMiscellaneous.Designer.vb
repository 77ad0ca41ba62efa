<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMiscellaneous
    Inherits AppWizUserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboStaffMemberAssigned As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddMilkPharmacyWholesaler As System.Windows.Forms.Button
    Friend WithEvents btnEditMilkPharmacyWholesaler As System.Windows.Forms.Button
    Friend WithEvents grpPrimaryGroceryWholesaler As WIC.Windows.Common.GroupBox
    Friend WithEvents btnEditGroceryWholesaler As System.Windows.Forms.Button
    Friend WithEvents btnAddGroceryWholesaler As System.Windows.Forms.Button
    Friend WithEvents cboPrimaryGroceryWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents grpFormulaWholesaler As WIC.Windows.Common.GroupBox
    Friend WithEvents btnEditFormulaWholesaler As System.Windows.Forms.Button
    Friend WithEvents btnAddFormulaWholesaler As System.Windows.Forms.Button
    Friend WithEvents cboFormulaWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents cboMilkOrPharmacyWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents grpDirectionsToTheStore As WIC.Windows.Common.GroupBox
    Friend WithEvents lblStaffMemberAssigned As System.Windows.Forms.Label
    Friend WithEvents grpMilkOrPharmacyWholesaler As WIC.Windows.Common.GroupBox
    Friend WithEvents lstSharedLocalClinics As System.Windows.Forms.ListBox
    Friend WithEvents grpSharedLocalClinics As WIC.Windows.Common.GroupBox
    Friend WithEvents grpWicProgram As WIC.Windows.Common.GroupBox
    Friend WithEvents lstOtherWicProgram As System.Windows.Forms.ListBox
    Friend WithEvents txtStore As System.Windows.Forms.TextBox
    Friend WithEvents cboPrimaryAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblPrimaryAgency As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cboStaffMemberAssigned = New System.Windows.Forms.ComboBox
        Me.btnAddMilkPharmacyWholesaler = New System.Windows.Forms.Button
        Me.btnEditMilkPharmacyWholesaler = New System.Windows.Forms.Button
        Me.grpPrimaryGroceryWholesaler = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnEditGroceryWholesaler = New System.Windows.Forms.Button
        Me.btnAddGroceryWholesaler = New System.Windows.Forms.Button
        Me.cboPrimaryGroceryWholesaler = New System.Windows.Forms.ComboBox
        Me.grpFormulaWholesaler = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnEditFormulaWholesaler = New System.Windows.Forms.Button
        Me.btnAddFormulaWholesaler = New System.Windows.Forms.Button
        Me.cboFormulaWholesaler = New System.Windows.Forms.ComboBox
        Me.cboMilkOrPharmacyWholesaler = New System.Windows.Forms.ComboBox
        Me.grpDirectionsToTheStore = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtStore = New System.Windows.Forms.TextBox
        Me.lblStaffMemberAssigned = New System.Windows.Forms.Label
        Me.grpMilkOrPharmacyWholesaler = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstSharedLocalClinics = New System.Windows.Forms.ListBox
        Me.grpSharedLocalClinics = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpWicProgram = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstOtherWicProgram = New System.Windows.Forms.ListBox
        Me.cboPrimaryAgency = New System.Windows.Forms.ComboBox
        Me.lblPrimaryAgency = New System.Windows.Forms.Label
        Me.grpPrimaryGroceryWholesaler.SuspendLayout()
        Me.grpFormulaWholesaler.SuspendLayout()
        Me.grpDirectionsToTheStore.SuspendLayout()
        Me.grpMilkOrPharmacyWholesaler.SuspendLayout()
        Me.grpSharedLocalClinics.SuspendLayout()
        Me.grpWicProgram.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboStaffMemberAssigned
        '
        Me.cboStaffMemberAssigned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffMemberAssigned.ItemHeight = 14
        Me.cboStaffMemberAssigned.Location = New System.Drawing.Point(140, 170)
        Me.cboStaffMemberAssigned.Name = "cboStaffMemberAssigned"
        Me.cboStaffMemberAssigned.Size = New System.Drawing.Size(320, 21)
        Me.cboStaffMemberAssigned.TabIndex = 14
        '
        'btnAddMilkPharmacyWholesaler
        '
        Me.btnAddMilkPharmacyWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddMilkPharmacyWholesaler.Location = New System.Drawing.Point(336, 16)
        Me.btnAddMilkPharmacyWholesaler.Name = "btnAddMilkPharmacyWholesaler"
        Me.btnAddMilkPharmacyWholesaler.Size = New System.Drawing.Size(64, 21)
        Me.btnAddMilkPharmacyWholesaler.TabIndex = 7
        Me.btnAddMilkPharmacyWholesaler.Text = "A&dd..."
        '
        'btnEditMilkPharmacyWholesaler
        '
        Me.btnEditMilkPharmacyWholesaler.Enabled = False
        Me.btnEditMilkPharmacyWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditMilkPharmacyWholesaler.Location = New System.Drawing.Point(404, 16)
        Me.btnEditMilkPharmacyWholesaler.Name = "btnEditMilkPharmacyWholesaler"
        Me.btnEditMilkPharmacyWholesaler.Size = New System.Drawing.Size(64, 21)
        Me.btnEditMilkPharmacyWholesaler.TabIndex = 8
        Me.btnEditMilkPharmacyWholesaler.Text = "Ed&it..."
        '
        'grpPrimaryGroceryWholesaler
        '
        Me.grpPrimaryGroceryWholesaler.Controls.Add(Me.btnEditGroceryWholesaler)
        Me.grpPrimaryGroceryWholesaler.Controls.Add(Me.btnAddGroceryWholesaler)
        Me.grpPrimaryGroceryWholesaler.Controls.Add(Me.cboPrimaryGroceryWholesaler)
        Me.grpPrimaryGroceryWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPrimaryGroceryWholesaler.Location = New System.Drawing.Point(140, 3)
        Me.grpPrimaryGroceryWholesaler.Name = "grpPrimaryGroceryWholesaler"
        Me.grpPrimaryGroceryWholesaler.Size = New System.Drawing.Size(480, 44)
        Me.grpPrimaryGroceryWholesaler.TabIndex = 1
        Me.grpPrimaryGroceryWholesaler.TabStop = False
        Me.grpPrimaryGroceryWholesaler.Text = "Primary Grocery Wholesaler"
        '
        'btnEditGroceryWholesaler
        '
        Me.btnEditGroceryWholesaler.Enabled = False
        Me.btnEditGroceryWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditGroceryWholesaler.Location = New System.Drawing.Point(404, 16)
        Me.btnEditGroceryWholesaler.Name = "btnEditGroceryWholesaler"
        Me.btnEditGroceryWholesaler.Size = New System.Drawing.Size(64, 21)
        Me.btnEditGroceryWholesaler.TabIndex = 4
        Me.btnEditGroceryWholesaler.Text = "&Edit..."
        '
        'btnAddGroceryWholesaler
        '
        Me.btnAddGroceryWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddGroceryWholesaler.Location = New System.Drawing.Point(336, 16)
        Me.btnAddGroceryWholesaler.Name = "btnAddGroceryWholesaler"
        Me.btnAddGroceryWholesaler.Size = New System.Drawing.Size(64, 21)
        Me.btnAddGroceryWholesaler.TabIndex = 3
        Me.btnAddGroceryWholesaler.Text = "&Add..."
        '
        'cboPrimaryGroceryWholesaler
        '
        Me.cboPrimaryGroceryWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrimaryGroceryWholesaler.ItemHeight = 14
        Me.cboPrimaryGroceryWholesaler.Location = New System.Drawing.Point(5, 16)
        Me.cboPrimaryGroceryWholesaler.Name = "cboPrimaryGroceryWholesaler"
        Me.cboPrimaryGroceryWholesaler.Size = New System.Drawing.Size(320, 21)
        Me.cboPrimaryGroceryWholesaler.TabIndex = 2
        '
        'grpFormulaWholesaler
        '
        Me.grpFormulaWholesaler.Controls.Add(Me.btnEditFormulaWholesaler)
        Me.grpFormulaWholesaler.Controls.Add(Me.btnAddFormulaWholesaler)
        Me.grpFormulaWholesaler.Controls.Add(Me.cboFormulaWholesaler)
        Me.grpFormulaWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFormulaWholesaler.Location = New System.Drawing.Point(140, 95)
        Me.grpFormulaWholesaler.Name = "grpFormulaWholesaler"
        Me.grpFormulaWholesaler.Size = New System.Drawing.Size(480, 44)
        Me.grpFormulaWholesaler.TabIndex = 9
        Me.grpFormulaWholesaler.TabStop = False
        Me.grpFormulaWholesaler.Text = "Licensed Formula Wholesaler"
        '
        'btnEditFormulaWholesaler
        '
        Me.btnEditFormulaWholesaler.Enabled = False
        Me.btnEditFormulaWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditFormulaWholesaler.Location = New System.Drawing.Point(404, 16)
        Me.btnEditFormulaWholesaler.Name = "btnEditFormulaWholesaler"
        Me.btnEditFormulaWholesaler.Size = New System.Drawing.Size(64, 21)
        Me.btnEditFormulaWholesaler.TabIndex = 12
        Me.btnEditFormulaWholesaler.Text = "Ed&it..."
        '
        'btnAddFormulaWholesaler
        '
        Me.btnAddFormulaWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddFormulaWholesaler.Location = New System.Drawing.Point(336, 16)
        Me.btnAddFormulaWholesaler.Name = "btnAddFormulaWholesaler"
        Me.btnAddFormulaWholesaler.Size = New System.Drawing.Size(64, 21)
        Me.btnAddFormulaWholesaler.TabIndex = 11
        Me.btnAddFormulaWholesaler.Text = "A&dd..."
        '
        'cboFormulaWholesaler
        '
        Me.cboFormulaWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormulaWholesaler.ItemHeight = 14
        Me.cboFormulaWholesaler.Location = New System.Drawing.Point(5, 16)
        Me.cboFormulaWholesaler.Name = "cboFormulaWholesaler"
        Me.cboFormulaWholesaler.Size = New System.Drawing.Size(320, 21)
        Me.cboFormulaWholesaler.TabIndex = 10
        Me.cboFormulaWholesaler.Tag = "Formula"
        '
        'cboMilkOrPharmacyWholesaler
        '
        Me.cboMilkOrPharmacyWholesaler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMilkOrPharmacyWholesaler.ItemHeight = 14
        Me.cboMilkOrPharmacyWholesaler.Location = New System.Drawing.Point(6, 16)
        Me.cboMilkOrPharmacyWholesaler.Name = "cboMilkOrPharmacyWholesaler"
        Me.cboMilkOrPharmacyWholesaler.Size = New System.Drawing.Size(320, 21)
        Me.cboMilkOrPharmacyWholesaler.TabIndex = 6
        '
        'grpDirectionsToTheStore
        '
        Me.grpDirectionsToTheStore.Controls.Add(Me.txtStore)
        Me.grpDirectionsToTheStore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDirectionsToTheStore.Location = New System.Drawing.Point(140, 353)
        Me.grpDirectionsToTheStore.Name = "grpDirectionsToTheStore"
        Me.grpDirectionsToTheStore.Size = New System.Drawing.Size(476, 62)
        Me.grpDirectionsToTheStore.TabIndex = 20
        Me.grpDirectionsToTheStore.TabStop = False
        Me.grpDirectionsToTheStore.Text = "Directions to the Store"
        '
        'txtStore
        '
        Me.txtStore.Location = New System.Drawing.Point(4, 15)
        Me.txtStore.MaxLength = 4000
        Me.txtStore.Multiline = True
        Me.txtStore.Name = "txtStore"
        Me.txtStore.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStore.Size = New System.Drawing.Size(468, 41)
        Me.txtStore.TabIndex = 21
        '
        'lblStaffMemberAssigned
        '
        Me.lblStaffMemberAssigned.Location = New System.Drawing.Point(12, 170)
        Me.lblStaffMemberAssigned.Name = "lblStaffMemberAssigned"
        Me.lblStaffMemberAssigned.Size = New System.Drawing.Size(124, 23)
        Me.lblStaffMemberAssigned.TabIndex = 18
        Me.lblStaffMemberAssigned.Text = "Staff Member Assigned"
        Me.lblStaffMemberAssigned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMilkOrPharmacyWholesaler
        '
        Me.grpMilkOrPharmacyWholesaler.Controls.Add(Me.btnEditMilkPharmacyWholesaler)
        Me.grpMilkOrPharmacyWholesaler.Controls.Add(Me.btnAddMilkPharmacyWholesaler)
        Me.grpMilkOrPharmacyWholesaler.Controls.Add(Me.cboMilkOrPharmacyWholesaler)
        Me.grpMilkOrPharmacyWholesaler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMilkOrPharmacyWholesaler.Location = New System.Drawing.Point(140, 49)
        Me.grpMilkOrPharmacyWholesaler.Name = "grpMilkOrPharmacyWholesaler"
        Me.grpMilkOrPharmacyWholesaler.Size = New System.Drawing.Size(480, 44)
        Me.grpMilkOrPharmacyWholesaler.TabIndex = 5
        Me.grpMilkOrPharmacyWholesaler.TabStop = False
        Me.grpMilkOrPharmacyWholesaler.Text = "Milk or Pharmacy Wholesaler"
        '
        'lstSharedLocalClinics
        '
        Me.lstSharedLocalClinics.Items.AddRange(New Object() {"000 - CLINIC", "002 - CLINIC", "003 - CLINIC", "005 - CLINIC", "007 - CLINIC", "008 - CLINIC", "009 - CLINIC", "012 - CLINIC", "013 - CLINIC", "017 - CLINIC", "020 - CLINIC", "026 - CLINIC"})
        Me.lstSharedLocalClinics.Location = New System.Drawing.Point(4, 14)
        Me.lstSharedLocalClinics.Name = "lstSharedLocalClinics"
        Me.lstSharedLocalClinics.ScrollAlwaysVisible = True
        Me.lstSharedLocalClinics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstSharedLocalClinics.Size = New System.Drawing.Size(472, 43)
        Me.lstSharedLocalClinics.TabIndex = 17
        '
        'grpSharedLocalClinics
        '
        Me.grpSharedLocalClinics.Controls.Add(Me.lstSharedLocalClinics)
        Me.grpSharedLocalClinics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSharedLocalClinics.Location = New System.Drawing.Point(140, 223)
        Me.grpSharedLocalClinics.Name = "grpSharedLocalClinics"
        Me.grpSharedLocalClinics.Size = New System.Drawing.Size(480, 65)
        Me.grpSharedLocalClinics.TabIndex = 16
        Me.grpSharedLocalClinics.TabStop = False
        Me.grpSharedLocalClinics.Text = "Shared Local Clinics"
        '
        'grpWicProgram
        '
        Me.grpWicProgram.Controls.Add(Me.lstOtherWicProgram)
        Me.grpWicProgram.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWicProgram.Location = New System.Drawing.Point(140, 290)
        Me.grpWicProgram.Name = "grpWicProgram"
        Me.grpWicProgram.Size = New System.Drawing.Size(476, 60)
        Me.grpWicProgram.TabIndex = 18
        Me.grpWicProgram.TabStop = False
        Me.grpWicProgram.Text = "Other WIC Programs Served"
        '
        'lstOtherWicProgram
        '
        Me.lstOtherWicProgram.Location = New System.Drawing.Point(4, 14)
        Me.lstOtherWicProgram.Name = "lstOtherWicProgram"
        Me.lstOtherWicProgram.ScrollAlwaysVisible = True
        Me.lstOtherWicProgram.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstOtherWicProgram.Size = New System.Drawing.Size(472, 43)
        Me.lstOtherWicProgram.TabIndex = 19
        '
        'cboPrimaryAgency
        '
        Me.cboPrimaryAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrimaryAgency.ItemHeight = 14
        Me.cboPrimaryAgency.Location = New System.Drawing.Point(140, 194)
        Me.cboPrimaryAgency.Name = "cboPrimaryAgency"
        Me.cboPrimaryAgency.Size = New System.Drawing.Size(320, 21)
        Me.cboPrimaryAgency.TabIndex = 15
        '
        'lblPrimaryAgency
        '
        Me.lblPrimaryAgency.Location = New System.Drawing.Point(10, 192)
        Me.lblPrimaryAgency.Name = "lblPrimaryAgency"
        Me.lblPrimaryAgency.Size = New System.Drawing.Size(124, 23)
        Me.lblPrimaryAgency.TabIndex = 20
        Me.lblPrimaryAgency.Text = "Primary Agency"
        Me.lblPrimaryAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlMiscellaneous
        '
        Me.Controls.Add(Me.lblPrimaryAgency)
        Me.Controls.Add(Me.grpMilkOrPharmacyWholesaler)
        Me.Controls.Add(Me.grpPrimaryGroceryWholesaler)
        Me.Controls.Add(Me.grpSharedLocalClinics)
        Me.Controls.Add(Me.lblStaffMemberAssigned)
        Me.Controls.Add(Me.cboStaffMemberAssigned)
        Me.Controls.Add(Me.grpDirectionsToTheStore)
        Me.Controls.Add(Me.grpFormulaWholesaler)
        Me.Controls.Add(Me.grpWicProgram)
        Me.Controls.Add(Me.cboPrimaryAgency)
        Me.Name = "ctlMiscellaneous"
        Me.Size = New System.Drawing.Size(700, 544)
        Me.grpPrimaryGroceryWholesaler.ResumeLayout(False)
        Me.grpFormulaWholesaler.ResumeLayout(False)
        Me.grpDirectionsToTheStore.ResumeLayout(False)
        Me.grpDirectionsToTheStore.PerformLayout()
        Me.grpMilkOrPharmacyWholesaler.ResumeLayout(False)
        Me.grpSharedLocalClinics.ResumeLayout(False)
        Me.grpWicProgram.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
