Namespace WIC.Windows.Calendar
Partial Class frmMarkApptKept
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMsg1 As System.Windows.Forms.Label
    Friend WithEvents lblMsg2 As System.Windows.Forms.Label
    Friend WithEvents lblAppTimeDate As System.Windows.Forms.Label
    Friend WithEvents chkRmvParticipant As System.Windows.Forms.CheckBox
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.lblMsg1 = New System.Windows.Forms.Label
        Me.lblMsg2 = New System.Windows.Forms.Label
        Me.lblAppTimeDate = New System.Windows.Forms.Label
        Me.chkRmvParticipant = New System.Windows.Forms.CheckBox
        Me.btnYes = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblMsg1
        '
        Me.lblMsg1.Location = New System.Drawing.Point(8, 8)
        Me.lblMsg1.Name = "lblMsg1"
        Me.lblMsg1.Size = New System.Drawing.Size(328, 16)
        Me.lblMsg1.TabIndex = 0
        Me.lblMsg1.Text = "Once an appointment is marked as kept, it cannot be unmarked."
        Me.lblMsg1.Visible = False
        '
        'lblMsg2
        '
        Me.lblMsg2.Location = New System.Drawing.Point(8, 24)
        Me.lblMsg2.Name = "lblMsg2"
        Me.lblMsg2.Size = New System.Drawing.Size(336, 16)
        Me.lblMsg2.TabIndex = 1
        Me.lblMsg2.Text = "Do you wish to mark the following appointment as kept?"
        '
        'lblAppTimeDate
        '
        Me.lblAppTimeDate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblAppTimeDate.Location = New System.Drawing.Point(16, 56)
        Me.lblAppTimeDate.Name = "lblAppTimeDate"
        Me.lblAppTimeDate.Size = New System.Drawing.Size(312, 23)
        Me.lblAppTimeDate.TabIndex = 2
        Me.lblAppTimeDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAppTimeDate.UseMnemonic = False
        '
        'chkRmvParticipant
        '
        Me.chkRmvParticipant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRmvParticipant.Location = New System.Drawing.Point(72, 96)
        Me.chkRmvParticipant.Name = "chkRmvParticipant"
        Me.chkRmvParticipant.Size = New System.Drawing.Size(216, 24)
        Me.chkRmvParticipant.TabIndex = 3
        Me.chkRmvParticipant.Text = "Remove Participant from On-site List"
        '
        'btnYes
        '
        Me.btnYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnYes.Location = New System.Drawing.Point(184, 136)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.TabIndex = 4
        Me.btnYes.Text = "Yes"
        '
        'btnNo
        '
        Me.btnNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNo.Location = New System.Drawing.Point(272, 136)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(64, 23)
        Me.btnNo.TabIndex = 5
        Me.btnNo.Text = "No"
        '
        'frmMarkApptKept
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(338, 165)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.chkRmvParticipant)
        Me.Controls.Add(Me.lblAppTimeDate)
        Me.Controls.Add(Me.lblMsg2)
        Me.Controls.Add(Me.lblMsg1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Mark_Appointment_as_Kept_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMarkApptKept"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mark Appointment as Kept"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
