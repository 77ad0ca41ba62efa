Partial Class frmComplianceBuyMeeting
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMeetingDate As System.Windows.Forms.Label
    Friend WithEvents lblMeetingTime As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccMeetingDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents umeMeetingTime As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplianceBuyMeeting))
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblMeetingDate = New System.Windows.Forms.Label
        Me.lblMeetingTime = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccMeetingDate = New WIC.Windows.Common.CalendarControl
        Me.umeMeetingTime = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccMeetingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMeetingDate
        '
        Me.lblMeetingDate.Location = New System.Drawing.Point(40, 12)
        Me.lblMeetingDate.Name = "lblMeetingDate"
        Me.lblMeetingDate.Size = New System.Drawing.Size(44, 23)
        Me.lblMeetingDate.TabIndex = 0
        Me.lblMeetingDate.Text = "Date"
        Me.lblMeetingDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMeetingTime
        '
        Me.lblMeetingTime.Location = New System.Drawing.Point(40, 36)
        Me.lblMeetingTime.Name = "lblMeetingTime"
        Me.lblMeetingTime.Size = New System.Drawing.Size(44, 23)
        Me.lblMeetingTime.TabIndex = 2
        Me.lblMeetingTime.Text = "Time"
        Me.lblMeetingTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(168, 68)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(88, 68)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'uccMeetingDate
        '
        Me.uccMeetingDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccMeetingDate.DateButtons.Add(DateButton1)
        Me.uccMeetingDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccMeetingDate.Location = New System.Drawing.Point(88, 12)
        Me.uccMeetingDate.Name = "uccMeetingDate"
        Me.uccMeetingDate.NonAutoSizeHeight = 23
        Me.uccMeetingDate.NullDateLabel = ""
        Me.uccMeetingDate.Size = New System.Drawing.Size(88, 21)
        Me.uccMeetingDate.TabIndex = 1
        Me.uccMeetingDate.Tag = "MeetingDate"
        Me.uccMeetingDate.Value = resources.GetObject("uccMeetingDate.Value")
        '
        'umeMeetingTime
        '
        Me.umeMeetingTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeMeetingTime.InputMask = "hh:mm tt"
        Me.umeMeetingTime.Location = New System.Drawing.Point(88, 38)
        Me.umeMeetingTime.Name = "umeMeetingTime"
        Me.umeMeetingTime.Size = New System.Drawing.Size(52, 20)
        Me.umeMeetingTime.TabIndex = 3
        Me.umeMeetingTime.Tag = "MeetingTime"
        Me.umeMeetingTime.Text = ": "
        '
        'frmComplianceBuyMeeting
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 97)
        Me.Controls.Add(Me.umeMeetingTime)
        Me.Controls.Add(Me.uccMeetingDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblMeetingTime)
        Me.Controls.Add(Me.lblMeetingDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Meeting_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplianceBuyMeeting"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meeting"
        CType(Me.uccMeetingDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
