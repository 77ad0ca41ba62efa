<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplianceBuyNewEBA
    Inherits frmDialogBase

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
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ctlFoodPrescription As WIC.Windows.Participant.ctlFoodPrescription
    Friend WithEvents ctlParticipantInfo As WIC.Windows.Vendor.ctlParticipantInfo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnCreateEBA As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ComplianceBuy2 As WIC.Vendor.ComplianceBuy = New WIC.Vendor.ComplianceBuy
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplianceBuyNewEBA))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnCreateEBA = New System.Windows.Forms.Button
        Me.ctlParticipantInfo = New WIC.Windows.Vendor.ctlParticipantInfo
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(605, 249)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnCreateEBA
        '
        Me.btnCreateEBA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreateEBA.Location = New System.Drawing.Point(686, 249)
        Me.btnCreateEBA.Name = "btnCreateEBA"
        Me.btnCreateEBA.Size = New System.Drawing.Size(68, 23)
        Me.btnCreateEBA.TabIndex = 3
        Me.btnCreateEBA.Text = "&Create EBA"
        '
        'ctlParticipantInfo
        '
        ComplianceBuy2.ActionDate = New Date(CType(0, Long))
        ComplianceBuy2.AgencyId = ""
        ComplianceBuy2.AuthrepFirstName = ""
        ComplianceBuy2.AuthRepLastName = ""
        ComplianceBuy2.AuthRepMiddleInitial = ""
        ComplianceBuy2.ComplianceBuyId = 0
        ComplianceBuy2.CreateDate = New Date(CType(0, Long))
        ComplianceBuy2.CreateUserId = ""
        ComplianceBuy2.DateOfBirth = New Date(CType(0, Long))
        ComplianceBuy2.FieldValues = CType(resources.GetObject("ComplianceBuy2.FieldValues"), DRALENIA.BPDS.DataAccess.FieldValues)
        ComplianceBuy2.FirstDateToUse = New Date(CType(0, Long))
        ComplianceBuy2.FirstName = ""
        ComplianceBuy2.FoodPrescriptions = Nothing
        ComplianceBuy2.HouseHoldID = ""
        ComplianceBuy2.InvestigatorID = 0
        ComplianceBuy2.LastDateToUse = New Date(CType(0, Long))
        ComplianceBuy2.LastName = ""
        ComplianceBuy2.ModifyDate = New Date(CType(0, Long))
        ComplianceBuy2.ModifyUserId = ""
        ComplianceBuy2.ProgramCode = ""
        ComplianceBuy2.ServiceSiteId = ""
        ComplianceBuy2.StateWicId = ""
        ComplianceBuy2.UpdateRecordCode = ""
        ComplianceBuy2.VendorId = ""
        ComplianceBuy2.WicStatusCode = ""
        Me.ctlParticipantInfo.ComplianceBuy = ComplianceBuy2
        Me.ctlParticipantInfo.Location = New System.Drawing.Point(7, 7)
        Me.ctlParticipantInfo.Name = "ctlParticipantInfo"
        Me.ctlParticipantInfo.Size = New System.Drawing.Size(752, 236)
        Me.ctlParticipantInfo.TabIndex = 1
        '
        'frmComplianceBuyNewEBA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(766, 286)
        Me.Controls.Add(Me.btnCreateEBA)
        Me.Controls.Add(Me.ctlParticipantInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "13700")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplianceBuyNewEBA"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New EBA Preparation"
        Me.ResumeLayout(False)

    End Sub

End Class
