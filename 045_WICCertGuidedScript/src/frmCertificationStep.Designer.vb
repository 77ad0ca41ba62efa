Partial Class frmCertificationStep
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpGSControl As System.Windows.Forms.Panel
    Friend WithEvents ctlReferrals As WIC.Windows.Participant.ctlReferrals
    Friend WithEvents ctlDietIntake As WIC.Windows.Participant.ctlDietIntake
    Friend WithEvents ctlVenaContacts As WIC.Windows.Participant.ctlInterviewAgencyTab
    Friend WithEvents ctlEBTHouseholdDemo As WIC.Windows.Participant.ctlEBTHouseholdDemo
    Friend WithEvents ctlFoodPrescription As WIC.Windows.Participant.ctlFoodPrescription
    Friend WithEvents ctlHealthInformation As WIC.Windows.Participant.ctlHealthInformation
    Friend WithEvents ctlDemographics As WIC.Windows.Participant.ctlDemographics
    Friend WithEvents ctlHtWtBlood As WIC.Windows.Participant.ctlHtWtBlood
    Friend WithEvents ctlImmunizations As WIC.Windows.Participant.CtlImmunizations
    Friend WithEvents ctlNutritionContact As WIC.Windows.Participant.ctlNutritionContact
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpFooter As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpGSControl = New System.Windows.Forms.Panel
        Me.grpFooter = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpGSControl
        '
        Me.grpGSControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpGSControl.Location = New System.Drawing.Point(0, 0)
        Me.grpGSControl.Name = "grpGSControl"
        Me.grpGSControl.Padding = New System.Windows.Forms.Padding(1)
        Me.grpGSControl.Size = New System.Drawing.Size(739, 484)
        Me.grpGSControl.TabIndex = 0
        '
        'grpFooter
        '
        Me.grpFooter.Controls.Add(Me.btnClose)
        Me.grpFooter.Controls.Add(Me.btnCancel)
        Me.grpFooter.Controls.Add(Me.btnOK)
        Me.grpFooter.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpFooter.Location = New System.Drawing.Point(0, 484)
        Me.grpFooter.Name = "grpFooter"
        Me.grpFooter.Size = New System.Drawing.Size(739, 40)
        Me.grpFooter.TabIndex = 5
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(472, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(656, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(568, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'frmCertificationStep
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(739, 524)
        Me.Controls.Add(Me.grpFooter)
        Me.Controls.Add(Me.grpGSControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.Name = "frmCertificationStep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCertificationStep"
        Me.grpFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
