Partial Public Class frmCopySchedule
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
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblToSvcSite As System.Windows.Forms.Label
    Friend WithEvents lblCopyScheduleFrom As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents ctlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblToSvcSite = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.lblCopyScheduleFrom = New System.Windows.Forms.Label
        Me.ctlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(92, 104)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(172, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(116, 52)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(208, 21)
        Me.cboClinic.TabIndex = 2
        Me.cboClinic.Tag = "cboClinic"
        '
        'lblToSvcSite
        '
        Me.lblToSvcSite.Location = New System.Drawing.Point(64, 56)
        Me.lblToSvcSite.Name = "lblToSvcSite"
        Me.lblToSvcSite.Size = New System.Drawing.Size(48, 20)
        Me.lblToSvcSite.TabIndex = 0
        Me.lblToSvcSite.Text = "to Clinic"
        Me.lblToSvcSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(252, 104)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "&Apply"
        '
        'lblCopyScheduleFrom
        '
        Me.lblCopyScheduleFrom.Location = New System.Drawing.Point(4, 20)
        Me.lblCopyScheduleFrom.Name = "lblCopyScheduleFrom"
        Me.lblCopyScheduleFrom.Size = New System.Drawing.Size(108, 20)
        Me.lblCopyScheduleFrom.TabIndex = 0
        Me.lblCopyScheduleFrom.Text = "Copy Schedule from"
        Me.lblCopyScheduleFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlDateRange
        '
        Me.ctlDateRange.EndDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.ctlDateRange.Location = New System.Drawing.Point(116, 16)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.ctlDateRange.StartDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.ctlDateRange.TabIndex = 1
        Me.ctlDateRange.Tag = "Date"
        '
        'frmCopySchedule
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(334, 135)
        Me.Controls.Add(Me.ctlDateRange)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblCopyScheduleFrom)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblToSvcSite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Copy_Schedule_to_Another_Clinic_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopySchedule"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.ResumeLayout(False)

    End Sub
End Class
