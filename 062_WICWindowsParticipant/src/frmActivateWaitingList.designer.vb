<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivateWaitingList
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
    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents chkCreateWaitingListActivationNotification As System.Windows.Forms.CheckBox
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblInformation2 As System.Windows.Forms.Label
    Friend WithEvents lblInformation1 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkCreateWaitingListActivationNotification = New System.Windows.Forms.CheckBox()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.grpInformation = New System.Windows.Forms.GroupBox()
        Me.lblInformation2 = New System.Windows.Forms.Label()
        Me.lblInformation1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkCreateWaitingListActivationNotification
        '
        Me.chkCreateWaitingListActivationNotification.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreateWaitingListActivationNotification.Location = New System.Drawing.Point(8, 88)
        Me.chkCreateWaitingListActivationNotification.Name = "chkCreateWaitingListActivationNotification"
        Me.chkCreateWaitingListActivationNotification.Size = New System.Drawing.Size(216, 24)
        Me.chkCreateWaitingListActivationNotification.TabIndex = 2
        Me.chkCreateWaitingListActivationNotification.Text = "Create Waiting List Activation Notification"
        '
        'btnYes
        '
        Me.btnYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnYes.Location = New System.Drawing.Point(103, 120)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.TabIndex = 3
        Me.btnYes.Text = "&Yes"
        '
        'btnNo
        '
        Me.btnNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNo.Location = New System.Drawing.Point(191, 120)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.TabIndex = 4
        Me.btnNo.Text = "&No"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.lblInformation2)
        Me.grpInformation.Controls.Add(Me.lblInformation1)
        Me.grpInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInformation.Location = New System.Drawing.Point(8, 4)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(352, 76)
        Me.grpInformation.TabIndex = 5
        Me.grpInformation.TabStop = False
        '
        'lblInformation2
        '
        Me.lblInformation2.Location = New System.Drawing.Point(24, 40)
        Me.lblInformation2.Name = "lblInformation2"
        Me.lblInformation2.Size = New System.Drawing.Size(304, 23)
        Me.lblInformation2.TabIndex = 1
        Me.lblInformation2.Text = "(This action will remove the applicant from the Waiting List.)"
        Me.lblInformation2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInformation1
        '
        Me.lblInformation1.Location = New System.Drawing.Point(24, 20)
        Me.lblInformation1.Name = "lblInformation1"
        Me.lblInformation1.Size = New System.Drawing.Size(304, 23)
        Me.lblInformation1.TabIndex = 0
        Me.lblInformation1.Text = "Do you want to activate the selected applicant?"
        Me.lblInformation1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmActivateWaitingList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(368, 150)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.chkCreateWaitingListActivationNotification)
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Activate_Applicant_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivateWaitingList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activate Applicant"
        Me.grpInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
