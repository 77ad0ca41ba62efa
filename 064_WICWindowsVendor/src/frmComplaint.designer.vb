Imports WIC.Windows.Common

Partial Class frmComplaint
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents uccComplaintDate As CalendarControl
    Protected WithEvents uccIncidentDate As CalendarControl
    Friend WithEvents cboReportStaff As System.Windows.Forms.ComboBox
    Friend WithEvents cboFollowupStaff As System.Windows.Forms.ComboBox
    Friend WithEvents cboComplaintType As System.Windows.Forms.ComboBox
    Friend WithEvents chkHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As TextBoxControl
    Friend WithEvents lblComplaintDate As System.Windows.Forms.Label
    Friend WithEvents lblIncidentDate As System.Windows.Forms.Label
    Friend WithEvents lblReportStaffMember As System.Windows.Forms.Label
    Friend WithEvents lblFollowupStaff As System.Windows.Forms.Label
    Friend WithEvents lblComplaintType As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplaint))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblComplaintDate = New System.Windows.Forms.Label
        Me.uccComplaintDate = New WIC.Windows.Common.CalendarControl
        Me.lblIncidentDate = New System.Windows.Forms.Label
        Me.uccIncidentDate = New WIC.Windows.Common.CalendarControl
        Me.cboReportStaff = New System.Windows.Forms.ComboBox
        Me.lblReportStaffMember = New System.Windows.Forms.Label
        Me.cboFollowupStaff = New System.Windows.Forms.ComboBox
        Me.lblFollowupStaff = New System.Windows.Forms.Label
        Me.cboComplaintType = New System.Windows.Forms.ComboBox
        Me.lblComplaintType = New System.Windows.Forms.Label
        Me.chkHighRisk = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtComments = New WIC.Windows.Common.TextBoxControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccComplaintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccIncidentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(348, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(268, 344)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'lblComplaintDate
        '
        Me.lblComplaintDate.Location = New System.Drawing.Point(56, 12)
        Me.lblComplaintDate.Name = "lblComplaintDate"
        Me.lblComplaintDate.Size = New System.Drawing.Size(84, 23)
        Me.lblComplaintDate.TabIndex = 9
        Me.lblComplaintDate.Text = "Complaint Date"
        Me.lblComplaintDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccComplaintDate
        '
        Me.uccComplaintDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccComplaintDate.DateButtons.Add(DateButton1)
        Me.uccComplaintDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccComplaintDate.Location = New System.Drawing.Point(144, 12)
        Me.uccComplaintDate.Name = "uccComplaintDate"
        Me.uccComplaintDate.NonAutoSizeHeight = 24
        Me.uccComplaintDate.NullDateLabel = ""
        Me.uccComplaintDate.Size = New System.Drawing.Size(88, 21)
        Me.uccComplaintDate.TabIndex = 0
        Me.uccComplaintDate.Tag = "ComplaintDate"
        Me.uccComplaintDate.Value = CType(resources.GetObject("uccComplaintDate.Value"), Object)
        '
        'lblIncidentDate
        '
        Me.lblIncidentDate.Location = New System.Drawing.Point(248, 12)
        Me.lblIncidentDate.Name = "lblIncidentDate"
        Me.lblIncidentDate.Size = New System.Drawing.Size(77, 23)
        Me.lblIncidentDate.TabIndex = 11
        Me.lblIncidentDate.Text = "Incident Date"
        Me.lblIncidentDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccIncidentDate
        '
        Me.uccIncidentDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccIncidentDate.DateButtons.Add(DateButton2)
        Me.uccIncidentDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccIncidentDate.Location = New System.Drawing.Point(332, 12)
        Me.uccIncidentDate.Name = "uccIncidentDate"
        Me.uccIncidentDate.NonAutoSizeHeight = 24
        Me.uccIncidentDate.NullDateLabel = ""
        Me.uccIncidentDate.Size = New System.Drawing.Size(88, 21)
        Me.uccIncidentDate.TabIndex = 1
        Me.uccIncidentDate.Tag = "IncidentDate"
        Me.uccIncidentDate.Value = CType(resources.GetObject("uccIncidentDate.Value"), Object)
        '
        'cboReportStaff
        '
        Me.cboReportStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReportStaff.Location = New System.Drawing.Point(144, 48)
        Me.cboReportStaff.Name = "cboReportStaff"
        Me.cboReportStaff.Size = New System.Drawing.Size(148, 21)
        Me.cboReportStaff.TabIndex = 2
        Me.cboReportStaff.Tag = "ReportStaff"
        '
        'lblReportStaffMember
        '
        Me.lblReportStaffMember.Location = New System.Drawing.Point(16, 48)
        Me.lblReportStaffMember.Name = "lblReportStaffMember"
        Me.lblReportStaffMember.Size = New System.Drawing.Size(124, 23)
        Me.lblReportStaffMember.TabIndex = 13
        Me.lblReportStaffMember.Text = "Reporting Staff Member"
        Me.lblReportStaffMember.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFollowupStaff
        '
        Me.cboFollowupStaff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFollowupStaff.Location = New System.Drawing.Point(144, 84)
        Me.cboFollowupStaff.Name = "cboFollowupStaff"
        Me.cboFollowupStaff.Size = New System.Drawing.Size(148, 21)
        Me.cboFollowupStaff.TabIndex = 3
        Me.cboFollowupStaff.Tag = "FollowupStaff"
        '
        'lblFollowupStaff
        '
        Me.lblFollowupStaff.Location = New System.Drawing.Point(16, 84)
        Me.lblFollowupStaff.Name = "lblFollowupStaff"
        Me.lblFollowupStaff.Size = New System.Drawing.Size(124, 23)
        Me.lblFollowupStaff.TabIndex = 15
        Me.lblFollowupStaff.Text = "Follow-up Staff Member"
        Me.lblFollowupStaff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboComplaintType
        '
        Me.cboComplaintType.Location = New System.Drawing.Point(144, 120)
        Me.cboComplaintType.MaxLength = 60
        Me.cboComplaintType.Name = "cboComplaintType"
        Me.cboComplaintType.Size = New System.Drawing.Size(148, 21)
        Me.cboComplaintType.TabIndex = 4
        Me.cboComplaintType.Tag = "TypeOfComplaint"
        '
        'lblComplaintType
        '
        Me.lblComplaintType.Location = New System.Drawing.Point(16, 120)
        Me.lblComplaintType.Name = "lblComplaintType"
        Me.lblComplaintType.Size = New System.Drawing.Size(124, 23)
        Me.lblComplaintType.TabIndex = 17
        Me.lblComplaintType.Text = "Type of Complaint"
        Me.lblComplaintType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkHighRisk
        '
        Me.chkHighRisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHighRisk.Location = New System.Drawing.Point(144, 156)
        Me.chkHighRisk.Name = "chkHighRisk"
        Me.chkHighRisk.Size = New System.Drawing.Size(140, 24)
        Me.chkHighRisk.TabIndex = 5
        Me.chkHighRisk.Text = "Complaint High Risk"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtComments)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(16, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 116)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments.Location = New System.Drawing.Point(12, 19)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ReadOnly = True
        Me.txtComments.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(388, 80)
        Me.txtComments.TabIndex = 0
        Me.txtComments.Tag = "Comments"
        Me.txtComments.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtComments.WordWrap = True
        '
        'frmComplaint
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 386)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkHighRisk)
        Me.Controls.Add(Me.cboComplaintType)
        Me.Controls.Add(Me.lblComplaintType)
        Me.Controls.Add(Me.cboFollowupStaff)
        Me.Controls.Add(Me.lblFollowupStaff)
        Me.Controls.Add(Me.cboReportStaff)
        Me.Controls.Add(Me.lblReportStaffMember)
        Me.Controls.Add(Me.lblIncidentDate)
        Me.Controls.Add(Me.uccIncidentDate)
        Me.Controls.Add(Me.lblComplaintDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.uccComplaintDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplaint"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Complaint"
        CType(Me.uccComplaintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccIncidentDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
