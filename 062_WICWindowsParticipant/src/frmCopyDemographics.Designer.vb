Partial Class frmCopyDemographics
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblIssTypeText As System.Windows.Forms.Label
    Friend WithEvents lblMedicalHomeText As System.Windows.Forms.Label
    Friend WithEvents chkReplace As System.Windows.Forms.CheckBox
    Friend WithEvents grpHHLDMembers As WIC.Windows.Common.GroupBox
    Friend WithEvents lblInsuranceTypeValue As System.Windows.Forms.Label
    Friend WithEvents lblMedicalHomeValue As System.Windows.Forms.Label
    Friend WithEvents dgHouseholdMembers As WIC.Windows.Common.DataGrid
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpHHLDMembers = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgHouseholdMembers = New WIC.Windows.Common.DataGrid
        Me.lblInsuranceTypeValue = New System.Windows.Forms.Label
        Me.lblMedicalHomeValue = New System.Windows.Forms.Label
        Me.lblIssTypeText = New System.Windows.Forms.Label
        Me.lblMedicalHomeText = New System.Windows.Forms.Label
        Me.chkReplace = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpHHLDMembers.SuspendLayout()
        CType(Me.dgHouseholdMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(490, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(410, 432)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        '
        'grpHHLDMembers
        '
        Me.grpHHLDMembers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpHHLDMembers.Controls.Add(Me.dgHouseholdMembers)
        Me.grpHHLDMembers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHHLDMembers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpHHLDMembers.Location = New System.Drawing.Point(8, 8)
        Me.grpHHLDMembers.Name = "grpHHLDMembers"
        Me.grpHHLDMembers.Size = New System.Drawing.Size(558, 323)
        Me.grpHHLDMembers.TabIndex = 0
        Me.grpHHLDMembers.TabStop = False
        Me.grpHHLDMembers.Text = "Household Members"
        '
        'dgHouseholdMembers
        '
        Me.dgHouseholdMembers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgHouseholdMembers.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgHouseholdMembers.CaptionVisible = False
        Me.dgHouseholdMembers.DataMember = ""
        Me.dgHouseholdMembers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHouseholdMembers.Location = New System.Drawing.Point(8, 16)
        Me.dgHouseholdMembers.Mode = WIC.Windows.Common.SelectionMode.NameAddress
        Me.dgHouseholdMembers.Name = "dgHouseholdMembers"
        Me.dgHouseholdMembers.Size = New System.Drawing.Size(542, 301)
        Me.dgHouseholdMembers.TabIndex = 0
        Me.dgHouseholdMembers.Tag = "HouseholdMembers"
        '
        'lblInsuranceTypeValue
        '
        Me.lblInsuranceTypeValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInsuranceTypeValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblInsuranceTypeValue.Location = New System.Drawing.Point(260, 348)
        Me.lblInsuranceTypeValue.Name = "lblInsuranceTypeValue"
        Me.lblInsuranceTypeValue.Size = New System.Drawing.Size(305, 16)
        Me.lblInsuranceTypeValue.TabIndex = 2
        '
        'lblMedicalHomeValue
        '
        Me.lblMedicalHomeValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMedicalHomeValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMedicalHomeValue.Location = New System.Drawing.Point(260, 372)
        Me.lblMedicalHomeValue.Name = "lblMedicalHomeValue"
        Me.lblMedicalHomeValue.Size = New System.Drawing.Size(305, 16)
        Me.lblMedicalHomeValue.TabIndex = 4
        '
        'lblIssTypeText
        '
        Me.lblIssTypeText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIssTypeText.Location = New System.Drawing.Point(148, 348)
        Me.lblIssTypeText.Name = "lblIssTypeText"
        Me.lblIssTypeText.Size = New System.Drawing.Size(96, 16)
        Me.lblIssTypeText.TabIndex = 1
        Me.lblIssTypeText.Text = "Insurance Type"
        Me.lblIssTypeText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMedicalHomeText
        '
        Me.lblMedicalHomeText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMedicalHomeText.Location = New System.Drawing.Point(100, 372)
        Me.lblMedicalHomeText.Name = "lblMedicalHomeText"
        Me.lblMedicalHomeText.Size = New System.Drawing.Size(144, 16)
        Me.lblMedicalHomeText.TabIndex = 3
        Me.lblMedicalHomeText.Text = "Medical Home"
        Me.lblMedicalHomeText.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkReplace
        '
        Me.chkReplace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReplace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplace.Location = New System.Drawing.Point(88, 432)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.Size = New System.Drawing.Size(160, 24)
        Me.chkReplace.TabIndex = 17
        Me.chkReplace.Text = "Replace Existing Information"
        '
        'frmCopyDemographics
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(572, 461)
        Me.Controls.Add(Me.chkReplace)
        Me.Controls.Add(Me.lblMedicalHomeText)
        Me.Controls.Add(Me.lblIssTypeText)
        Me.Controls.Add(Me.lblMedicalHomeValue)
        Me.Controls.Add(Me.lblInsuranceTypeValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpHHLDMembers)
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Copy_Demographics_from_Another_Household_Member_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopyDemographics"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpHHLDMembers.ResumeLayout(False)
        CType(Me.dgHouseholdMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
