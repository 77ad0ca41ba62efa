<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupAssessment

    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnImportGroups = New System.Windows.Forms.Button()
        Me.btnReassessGroups = New System.Windows.Forms.Button()
        Me.btnAssessmentOption = New System.Windows.Forms.Button()
        Me.grpPeerGroupPricing = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgdPeerGroupPricing = New WIC.Windows.Common.DataGrid()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.grpPeerGroupPricing.SuspendLayout()
        CType(Me.dgdPeerGroupPricing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(362, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(153, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnImportGroups
        '
        Me.btnImportGroups.Enabled = False
        Me.btnImportGroups.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImportGroups.Location = New System.Drawing.Point(362, 69)
        Me.btnImportGroups.Name = "btnImportGroups"
        Me.btnImportGroups.Size = New System.Drawing.Size(153, 23)
        Me.btnImportGroups.TabIndex = 3
        Me.btnImportGroups.Text = "&Import Groups"
        Me.btnImportGroups.Visible = False
        '
        'btnReassessGroups
        '
        Me.btnReassessGroups.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReassessGroups.Location = New System.Drawing.Point(362, 40)
        Me.btnReassessGroups.Name = "btnReassessGroups"
        Me.btnReassessGroups.Size = New System.Drawing.Size(153, 23)
        Me.btnReassessGroups.TabIndex = 2
        Me.btnReassessGroups.Text = "Peer Group &Reassessment"
        '
        'btnAssessmentOption
        '
        Me.btnAssessmentOption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAssessmentOption.Location = New System.Drawing.Point(362, 12)
        Me.btnAssessmentOption.Name = "btnAssessmentOption"
        Me.btnAssessmentOption.Size = New System.Drawing.Size(153, 23)
        Me.btnAssessmentOption.TabIndex = 1
        Me.btnAssessmentOption.Text = "Assessment &Options"
        '
        'grpPeerGroupPricing
        '
        Me.grpPeerGroupPricing.Controls.Add(Me.dgdPeerGroupPricing)
        Me.grpPeerGroupPricing.Controls.Add(Me.btnAdd)
        Me.grpPeerGroupPricing.Controls.Add(Me.btnEdit)
        Me.grpPeerGroupPricing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPeerGroupPricing.Location = New System.Drawing.Point(4, 4)
        Me.grpPeerGroupPricing.Name = "grpPeerGroupPricing"
        Me.grpPeerGroupPricing.Size = New System.Drawing.Size(352, 350)
        Me.grpPeerGroupPricing.TabIndex = 0
        Me.grpPeerGroupPricing.TabStop = False
        Me.grpPeerGroupPricing.Text = "Peer Groups"
        '
        'dgdPeerGroupPricing
        '
        Me.dgdPeerGroupPricing.AllowNavigation = False
        Me.dgdPeerGroupPricing.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgdPeerGroupPricing.CaptionVisible = False
        Me.dgdPeerGroupPricing.DataMember = ""
        Me.dgdPeerGroupPricing.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgdPeerGroupPricing.Location = New System.Drawing.Point(6, 16)
        Me.dgdPeerGroupPricing.Mode = WIC.Windows.Common.SelectionMode.None
        Me.dgdPeerGroupPricing.Name = "dgdPeerGroupPricing"
        Me.dgdPeerGroupPricing.RowHeadersVisible = False
        Me.dgdPeerGroupPricing.Size = New System.Drawing.Size(338, 287)
        Me.dgdPeerGroupPricing.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(186, 312)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add..."
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(268, 312)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit..."
        '
        'frmPeerGroupAssessment
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(517, 360)
        Me.Controls.Add(Me.grpPeerGroupPricing)
        Me.Controls.Add(Me.btnImportGroups)
        Me.Controls.Add(Me.btnReassessGroups)
        Me.Controls.Add(Me.btnAssessmentOption)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Peer_Group_Pricing_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupAssessment"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Peer Group Assessment"
        Me.grpPeerGroupPricing.ResumeLayout(False)
        CType(Me.dgdPeerGroupPricing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnImportGroups As System.Windows.Forms.Button
    Friend WithEvents btnReassessGroups As System.Windows.Forms.Button
    Friend WithEvents btnAssessmentOption As System.Windows.Forms.Button
    Friend WithEvents grpPeerGroupPricing As WIC.Windows.Common.GroupBox
    Friend WithEvents dgdPeerGroupPricing As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button

End Class
