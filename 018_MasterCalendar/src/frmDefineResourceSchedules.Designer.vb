Partial Class frmDefineResourceSchedules
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblServiceSiteValue As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents dgResSchedules As WIC.Windows.Common.DataGrid
    Friend WithEvents grpScheduleInformation As System.Windows.Forms.GroupBox
    Friend WithEvents grpResourceSchedules As System.Windows.Forms.GroupBox
    Friend WithEvents lblApplyFrom As System.Windows.Forms.Label
    Friend WithEvents ctlWeeksSelection As WIC.Windows.Calendar.ctlWeeksSelection
    Friend WithEvents ctlDaysSelection As WIC.Windows.Calendar.ctlDaysSelection
    Friend WithEvents ctlTimeRange As WIC.Windows.Common.ctlTimeRange
    Friend WithEvents ctlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents lstResource As System.Windows.Forms.ListBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblServiceSiteValue = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.grpScheduleInformation = New System.Windows.Forms.GroupBox
        Me.lstResource = New System.Windows.Forms.ListBox
        Me.ctlTimeRange = New WIC.Windows.Common.ctlTimeRange
        Me.lblResource = New System.Windows.Forms.Label
        Me.grpResourceSchedules = New System.Windows.Forms.GroupBox
        Me.dgResSchedules = New WIC.Windows.Common.DataGrid
        Me.lblApplyFrom = New System.Windows.Forms.Label
        Me.ctlWeeksSelection = New WIC.Windows.Calendar.ctlWeeksSelection
        Me.ctlDaysSelection = New WIC.Windows.Calendar.ctlDaysSelection
        Me.ctlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpScheduleInformation.SuspendLayout()
        Me.grpResourceSchedules.SuspendLayout()
        CType(Me.dgResSchedules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(20, 12)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(36, 21)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(402, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(482, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'lblServiceSiteValue
        '
        Me.lblServiceSiteValue.ForeColor = System.Drawing.Color.Navy
        Me.lblServiceSiteValue.Location = New System.Drawing.Point(60, 12)
        Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
        Me.lblServiceSiteValue.Size = New System.Drawing.Size(504, 21)
        Me.lblServiceSiteValue.TabIndex = 1
        Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(564, 440)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "&Apply"
        '
        'grpScheduleInformation
        '
        Me.grpScheduleInformation.Controls.Add(Me.lstResource)
        Me.grpScheduleInformation.Controls.Add(Me.ctlTimeRange)
        Me.grpScheduleInformation.Controls.Add(Me.lblResource)
        Me.grpScheduleInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduleInformation.Location = New System.Drawing.Point(8, 212)
        Me.grpScheduleInformation.Name = "grpScheduleInformation"
        Me.grpScheduleInformation.Size = New System.Drawing.Size(188, 184)
        Me.grpScheduleInformation.TabIndex = 3
        Me.grpScheduleInformation.TabStop = False
        Me.grpScheduleInformation.Text = "Schedule Information"
        '
        'lstResource
        '
        Me.lstResource.Location = New System.Drawing.Point(72, 20)
        Me.lstResource.Name = "lstResource"
        Me.lstResource.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstResource.Size = New System.Drawing.Size(108, 95)
        Me.lstResource.TabIndex = 0
        '
        'ctlTimeRange
        '
        Me.ctlTimeRange.EndTime = ":"
        Me.ctlTimeRange.Location = New System.Drawing.Point(9, 128)
        Me.ctlTimeRange.Name = "ctlTimeRange"
        Me.ctlTimeRange.Size = New System.Drawing.Size(140, 48)
        Me.ctlTimeRange.StartTime = ":"
        Me.ctlTimeRange.TabIndex = 1
        Me.ctlTimeRange.Tag = "ctlTimeRange"
        '
        'lblResource
        '
        Me.lblResource.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblResource.Location = New System.Drawing.Point(10, 61)
        Me.lblResource.Name = "lblResource"
        Me.lblResource.Size = New System.Drawing.Size(48, 21)
        Me.lblResource.TabIndex = 0
        Me.lblResource.Text = "Resource"
        Me.lblResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpResourceSchedules
        '
        Me.grpResourceSchedules.Controls.Add(Me.dgResSchedules)
        Me.grpResourceSchedules.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpResourceSchedules.Location = New System.Drawing.Point(8, 56)
        Me.grpResourceSchedules.Name = "grpResourceSchedules"
        Me.grpResourceSchedules.Size = New System.Drawing.Size(632, 136)
        Me.grpResourceSchedules.TabIndex = 2
        Me.grpResourceSchedules.TabStop = False
        Me.grpResourceSchedules.Text = "Previously Defined Resource Schedules"
        '
        'dgResSchedules
        '
        Me.dgResSchedules.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgResSchedules.CaptionVisible = False
        Me.dgResSchedules.DataMember = ""
        Me.dgResSchedules.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgResSchedules.Location = New System.Drawing.Point(12, 20)
        Me.dgResSchedules.Mode = WIC.Windows.Common.SelectionMode.Normal
        Me.dgResSchedules.Name = "dgResSchedules"
        Me.dgResSchedules.ReadOnly = True
        Me.dgResSchedules.Size = New System.Drawing.Size(608, 108)
        Me.dgResSchedules.TabIndex = 0
        '
        'lblApplyFrom
        '
        Me.lblApplyFrom.Location = New System.Drawing.Point(132, 412)
        Me.lblApplyFrom.Name = "lblApplyFrom"
        Me.lblApplyFrom.Size = New System.Drawing.Size(68, 21)
        Me.lblApplyFrom.TabIndex = 6
        Me.lblApplyFrom.Text = "Apply From"
        Me.lblApplyFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlWeeksSelection
        '
        Me.ctlWeeksSelection.Location = New System.Drawing.Point(200, 212)
        Me.ctlWeeksSelection.Name = "ctlWeeksSelection"
        Me.ctlWeeksSelection.Size = New System.Drawing.Size(420, 100)
        Me.ctlWeeksSelection.TabIndex = 4
        Me.ctlWeeksSelection.Tag = "ctlWeeksSelection"
        '
        'ctlDaysSelection
        '
        Me.ctlDaysSelection.Location = New System.Drawing.Point(200, 316)
        Me.ctlDaysSelection.Name = "ctlDaysSelection"
        Me.ctlDaysSelection.Size = New System.Drawing.Size(416, 92)
        Me.ctlDaysSelection.TabIndex = 5
        Me.ctlDaysSelection.Tag = "ctlDaysSelection"
        '
        'ctlDateRange
        '
        Me.ctlDateRange.EndDate = New Date(2005, 10, 15, 0, 0, 0, 0)
        Me.ctlDateRange.Location = New System.Drawing.Point(207, 412)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.ctlDateRange.StartDate = New Date(2005, 10, 15, 0, 0, 0, 0)
        Me.ctlDateRange.TabIndex = 7
        Me.ctlDateRange.Tag = "ctlDateRange"
        '
        'frmDefineResourceSchedules
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(646, 471)
        Me.Controls.Add(Me.ctlDateRange)
        Me.Controls.Add(Me.ctlDaysSelection)
        Me.Controls.Add(Me.ctlWeeksSelection)
        Me.Controls.Add(Me.lblApplyFrom)
        Me.Controls.Add(Me.grpResourceSchedules)
        Me.Controls.Add(Me.grpScheduleInformation)
        Me.Controls.Add(Me.lblServiceSiteValue)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Define_Resource_Schedules_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefineResourceSchedules"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.grpScheduleInformation.ResumeLayout(False)
        Me.grpResourceSchedules.ResumeLayout(False)
        CType(Me.dgResSchedules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
