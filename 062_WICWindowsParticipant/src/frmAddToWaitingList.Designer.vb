Partial Class frmAddToWaitingList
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

    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents lblInformation1 As System.Windows.Forms.Label
    Friend WithEvents lblInformation2 As System.Windows.Forms.Label
    Friend WithEvents lblInformation3 As System.Windows.Forms.Label
    Friend WithEvents btnAddToWaitingList As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpInformation As System.Windows.Forms.GroupBox
    Friend WithEvents chkCreateWaitingList As System.Windows.Forms.CheckBox
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPriority = New System.Windows.Forms.Label
        Me.lblInformation1 = New System.Windows.Forms.Label
        Me.lblInformation2 = New System.Windows.Forms.Label
        Me.lblInformation3 = New System.Windows.Forms.Label
        Me.btnAddToWaitingList = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpInformation = New System.Windows.Forms.GroupBox
        Me.chkCreateWaitingList = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPriority
        '
        Me.lblPriority.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblPriority.Location = New System.Drawing.Point(294, 20)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(20, 23)
        Me.lblPriority.TabIndex = 1
        Me.lblPriority.Text = "3."
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInformation1
        '
        Me.lblInformation1.Location = New System.Drawing.Point(42, 20)
        Me.lblInformation1.Name = "lblInformation1"
        Me.lblInformation1.Size = New System.Drawing.Size(252, 23)
        Me.lblInformation1.TabIndex = 0
        Me.lblInformation1.Text = "The highest possible priority for this applicant is "
        Me.lblInformation1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInformation2
        '
        Me.lblInformation2.Location = New System.Drawing.Point(42, 40)
        Me.lblInformation2.Name = "lblInformation2"
        Me.lblInformation2.Size = New System.Drawing.Size(272, 23)
        Me.lblInformation2.TabIndex = 2
        Me.lblInformation2.Text = "This priority is not currently being served."
        Me.lblInformation2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInformation3
        '
        Me.lblInformation3.Location = New System.Drawing.Point(42, 60)
        Me.lblInformation3.Name = "lblInformation3"
        Me.lblInformation3.Size = New System.Drawing.Size(272, 23)
        Me.lblInformation3.TabIndex = 3
        Me.lblInformation3.Text = "How do you wish to proceed?"
        Me.lblInformation3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddToWaitingList
        '
        Me.btnAddToWaitingList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddToWaitingList.Location = New System.Drawing.Point(12, 142)
        Me.btnAddToWaitingList.Name = "btnAddToWaitingList"
        Me.btnAddToWaitingList.Size = New System.Drawing.Size(132, 23)
        Me.btnAddToWaitingList.TabIndex = 4
        Me.btnAddToWaitingList.Text = "&Add to Waiting List"
        '
        'btnContinue
        '
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnContinue.Location = New System.Drawing.Point(148, 142)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(132, 23)
        Me.btnContinue.TabIndex = 5
        Me.btnContinue.Text = "&Continue Prescreening"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(288, 142)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'grpInformation
        '
        Me.grpInformation.Controls.Add(Me.lblInformation3)
        Me.grpInformation.Controls.Add(Me.lblPriority)
        Me.grpInformation.Controls.Add(Me.lblInformation1)
        Me.grpInformation.Controls.Add(Me.lblInformation2)
        Me.grpInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpInformation.Location = New System.Drawing.Point(7, 4)
        Me.grpInformation.Name = "grpInformation"
        Me.grpInformation.Size = New System.Drawing.Size(356, 96)
        Me.grpInformation.TabIndex = 7
        Me.grpInformation.TabStop = False
        '
        'chkCreateWaitingList
        '
        Me.chkCreateWaitingList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreateWaitingList.Location = New System.Drawing.Point(8, 112)
        Me.chkCreateWaitingList.Name = "chkCreateWaitingList"
        Me.chkCreateWaitingList.Size = New System.Drawing.Size(172, 16)
        Me.chkCreateWaitingList.TabIndex = 3
        Me.chkCreateWaitingList.Text = "Create Waiting List Notification"
        '
        'frmAddToWaitingList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(370, 176)
        Me.Controls.Add(Me.chkCreateWaitingList)
        Me.Controls.Add(Me.grpInformation)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnAddToWaitingList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Add_Applicant_to_Waiting_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddToWaitingList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Applicant to Waiting List"
        Me.grpInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
