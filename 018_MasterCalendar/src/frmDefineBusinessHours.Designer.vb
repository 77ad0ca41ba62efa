<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefineBusinessHours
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

    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblServiceSiteValue As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblToTime As System.Windows.Forms.Label
    Friend WithEvents lblHoursFrom As System.Windows.Forms.Label
    Friend WithEvents lblApplyFrom As System.Windows.Forms.Label
    Friend WithEvents chkOverwrite As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents umeEnd As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents CtlWeeksSelection As WIC.Windows.Calendar.ctlWeeksSelection
    Friend WithEvents CtlDaysSelection As WIC.Windows.Calendar.ctlDaysSelection
    Friend WithEvents grpSvcSiteHrs As System.Windows.Forms.GroupBox
    Friend WithEvents umeStart As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDefineBusinessHours))
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblServiceSiteValue = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.grpSvcSiteHrs = New System.Windows.Forms.GroupBox
        Me.umeStart = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeEnd = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblToTime = New System.Windows.Forms.Label
        Me.lblHoursFrom = New System.Windows.Forms.Label
        Me.lblApplyFrom = New System.Windows.Forms.Label
        Me.chkOverwrite = New System.Windows.Forms.CheckBox
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.CtlWeeksSelection = New WIC.Windows.Calendar.ctlWeeksSelection
        Me.CtlDaysSelection = New WIC.Windows.Calendar.ctlDaysSelection
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSvcSiteHrs.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(28, 12)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(60, 21)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(181, 372)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(262, 372)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'lblServiceSiteValue
        '
        Me.lblServiceSiteValue.ForeColor = System.Drawing.Color.Navy
        Me.lblServiceSiteValue.Location = New System.Drawing.Point(92, 12)
        Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
        Me.lblServiceSiteValue.Size = New System.Drawing.Size(256, 21)
        Me.lblServiceSiteValue.TabIndex = 0
        Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(343, 372)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "&Apply"
        '
        'grpSvcSiteHrs
        '
        Me.grpSvcSiteHrs.Controls.Add(Me.umeStart)
        Me.grpSvcSiteHrs.Controls.Add(Me.umeEnd)
        Me.grpSvcSiteHrs.Controls.Add(Me.lblToTime)
        Me.grpSvcSiteHrs.Controls.Add(Me.lblHoursFrom)
        Me.grpSvcSiteHrs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSvcSiteHrs.Location = New System.Drawing.Point(13, 78)
        Me.grpSvcSiteHrs.Name = "grpSvcSiteHrs"
        Me.grpSvcSiteHrs.Size = New System.Drawing.Size(403, 54)
        Me.grpSvcSiteHrs.TabIndex = 2
        Me.grpSvcSiteHrs.TabStop = False
        Me.grpSvcSiteHrs.Text = "Clinic Hours"
        '
        'umeStart
        '
        Me.umeStart.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeStart.InputMask = "hh:mm tt"
        Me.umeStart.Location = New System.Drawing.Point(96, 25)
        Me.umeStart.Name = "umeStart"
        Me.umeStart.Size = New System.Drawing.Size(52, 20)
        Me.umeStart.TabIndex = 1
        Me.umeStart.Tag = "StartTime"
        Me.umeStart.Text = ": "
        '
        'umeEnd
        '
        Me.umeEnd.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeEnd.InputMask = "hh:mm tt"
        Me.umeEnd.Location = New System.Drawing.Point(224, 25)
        Me.umeEnd.Name = "umeEnd"
        Me.umeEnd.Size = New System.Drawing.Size(52, 20)
        Me.umeEnd.TabIndex = 2
        Me.umeEnd.Tag = "EndTime"
        Me.umeEnd.Text = ": "
        '
        'lblToTime
        '
        Me.lblToTime.Location = New System.Drawing.Point(200, 25)
        Me.lblToTime.Name = "lblToTime"
        Me.lblToTime.Size = New System.Drawing.Size(20, 20)
        Me.lblToTime.TabIndex = 0
        Me.lblToTime.Text = "To"
        Me.lblToTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHoursFrom
        '
        Me.lblHoursFrom.Location = New System.Drawing.Point(52, 25)
        Me.lblHoursFrom.Name = "lblHoursFrom"
        Me.lblHoursFrom.Size = New System.Drawing.Size(40, 20)
        Me.lblHoursFrom.TabIndex = 0
        Me.lblHoursFrom.Text = "From"
        Me.lblHoursFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApplyFrom
        '
        Me.lblApplyFrom.Location = New System.Drawing.Point(28, 48)
        Me.lblApplyFrom.Name = "lblApplyFrom"
        Me.lblApplyFrom.Size = New System.Drawing.Size(60, 21)
        Me.lblApplyFrom.TabIndex = 0
        Me.lblApplyFrom.Text = "Apply from"
        Me.lblApplyFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkOverwrite
        '
        Me.chkOverwrite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOverwrite.Location = New System.Drawing.Point(120, 343)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(192, 24)
        Me.chkOverwrite.TabIndex = 7
        Me.chkOverwrite.Text = "Overwrite Existing Business Hours"
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(92, 48)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 1
        '
        'CtlWeeksSelection
        '
        Me.CtlWeeksSelection.Location = New System.Drawing.Point(8, 132)
        Me.CtlWeeksSelection.Name = "CtlWeeksSelection"
        Me.CtlWeeksSelection.Size = New System.Drawing.Size(420, 96)
        Me.CtlWeeksSelection.TabIndex = 5
        '
        'CtlDaysSelection
        '
        Me.CtlDaysSelection.Location = New System.Drawing.Point(8, 236)
        Me.CtlDaysSelection.Name = "CtlDaysSelection"
        Me.CtlDaysSelection.Size = New System.Drawing.Size(420, 96)
        Me.CtlDaysSelection.TabIndex = 6
        Me.CtlDaysSelection.Tag = "Days"
        '
        'frmDefineBusinessHours
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(430, 403)
        Me.Controls.Add(Me.CtlDaysSelection)
        Me.Controls.Add(Me.CtlWeeksSelection)
        Me.Controls.Add(Me.CtlDateRange)
        Me.Controls.Add(Me.chkOverwrite)
        Me.Controls.Add(Me.lblApplyFrom)
        Me.Controls.Add(Me.grpSvcSiteHrs)
        Me.Controls.Add(Me.lblServiceSiteValue)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Define_Business_Hours_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefineBusinessHours"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Define Business Hours"
        Me.grpSvcSiteHrs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
