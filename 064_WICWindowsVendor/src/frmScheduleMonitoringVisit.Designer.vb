<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleMonitoringVisit
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton5 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblVendor = New System.Windows.Forms.Label
        Me.lblAssignedDate = New System.Windows.Forms.Label
        Me.lblMonitoringResource = New System.Windows.Forms.Label
        Me.lblVendorData = New System.Windows.Forms.Label
        Me.uccDateOfVisit = New WIC.Windows.Common.CalendarControl
        Me.cboMonitoringResource = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateOfVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(324, 106)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(245, 106)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(71, 23)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblVendor
        '
        Me.lblVendor.AutoSize = True
        Me.lblVendor.Location = New System.Drawing.Point(101, 12)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(41, 13)
        Me.lblVendor.TabIndex = 3
        Me.lblVendor.Text = "Vendor"
        '
        'lblAssignedDate
        '
        Me.lblAssignedDate.AutoSize = True
        Me.lblAssignedDate.Location = New System.Drawing.Point(14, 40)
        Me.lblAssignedDate.Name = "lblAssignedDate"
        Me.lblAssignedDate.Size = New System.Drawing.Size(128, 13)
        Me.lblAssignedDate.TabIndex = 4
        Me.lblAssignedDate.Text = "Monitoring Assigned Date"
        '
        'lblMonitoringResource
        '
        Me.lblMonitoringResource.AutoSize = True
        Me.lblMonitoringResource.Location = New System.Drawing.Point(36, 71)
        Me.lblMonitoringResource.Name = "lblMonitoringResource"
        Me.lblMonitoringResource.Size = New System.Drawing.Size(105, 13)
        Me.lblMonitoringResource.TabIndex = 5
        Me.lblMonitoringResource.Text = "Monitoring Resource"
        '
        'lblVendorData
        '
        Me.lblVendorData.AutoSize = True
        Me.lblVendorData.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblVendorData.Location = New System.Drawing.Point(153, 12)
        Me.lblVendorData.Name = "lblVendorData"
        Me.lblVendorData.Size = New System.Drawing.Size(86, 13)
        Me.lblVendorData.TabIndex = 6
        Me.lblVendorData.Text = "Selected Vendor"
        '
        'uccDateOfVisit
        '
        Me.uccDateOfVisit.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfVisit.DateButtons.Add(DateButton5)
        Me.uccDateOfVisit.Location = New System.Drawing.Point(155, 36)
        Me.uccDateOfVisit.Name = "uccDateOfVisit"
        Me.uccDateOfVisit.NonAutoSizeHeight = 23
        Me.uccDateOfVisit.NullDateLabel = ""
        Me.uccDateOfVisit.Size = New System.Drawing.Size(93, 21)
        Me.uccDateOfVisit.TabIndex = 10
        Me.uccDateOfVisit.Tag = "DateOfVisit"
        Me.uccDateOfVisit.Value = Nothing
        '
        'cboMonitoringResource
        '
        Me.cboMonitoringResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonitoringResource.FormattingEnabled = True
        Me.cboMonitoringResource.Items.AddRange(New Object() {"Mickey Mouse", "Donald Duck"})
        Me.cboMonitoringResource.Location = New System.Drawing.Point(154, 68)
        Me.cboMonitoringResource.Name = "cboMonitoringResource"
        Me.cboMonitoringResource.Size = New System.Drawing.Size(244, 21)
        Me.cboMonitoringResource.TabIndex = 11
        Me.cboMonitoringResource.Tag = "StaffMember"
        '
        'frmScheduleMonitoringVisit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 149)
        Me.Controls.Add(Me.cboMonitoringResource)
        Me.Controls.Add(Me.uccDateOfVisit)
        Me.Controls.Add(Me.lblVendorData)
        Me.Controls.Add(Me.lblMonitoringResource)
        Me.Controls.Add(Me.lblAssignedDate)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduleMonitoringVisit"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmScheduleMonitoringVisit"
        CType(Me.uccDateOfVisit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents lblAssignedDate As System.Windows.Forms.Label
    Friend WithEvents lblMonitoringResource As System.Windows.Forms.Label
    Friend WithEvents lblVendorData As System.Windows.Forms.Label
    Friend WithEvents uccDateOfVisit As WIC.Windows.Common.CalendarControl
    Friend WithEvents cboMonitoringResource As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
