Partial Class frmComplaintResolved
    Inherits WIC.Windows.Vendor.frmDialogBase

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

    Friend WithEvents lblDateComplaintResolved As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccComplaintResolvedDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim CalendarCombo_factory1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComplaintResolved))
        Me.lblDateComplaintResolved = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccComplaintResolvedDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccComplaintResolvedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateComplaintResolved
        '
        Me.lblDateComplaintResolved.Location = New System.Drawing.Point(12, 11)
        Me.lblDateComplaintResolved.Name = "lblDateComplaintResolved"
        Me.lblDateComplaintResolved.Size = New System.Drawing.Size(136, 23)
        Me.lblDateComplaintResolved.TabIndex = 0
        Me.lblDateComplaintResolved.Text = "Date Complaint Resolved"
        Me.lblDateComplaintResolved.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(168, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(88, 44)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'uccComplaintResolvedDate
        '
        Me.uccComplaintResolvedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccComplaintResolvedDate.DateButtons.Add(CalendarCombo_factory1)
        Me.uccComplaintResolvedDate.Format = "MM/dd/yyyy"
        Me.uccComplaintResolvedDate.Location = New System.Drawing.Point(152, 12)
        Me.uccComplaintResolvedDate.Name = "uccComplaintResolvedDate"
        Me.uccComplaintResolvedDate.NonAutoSizeHeight = 23
        Me.uccComplaintResolvedDate.NullDateLabel = ""
        Me.uccComplaintResolvedDate.Size = New System.Drawing.Size(92, 21)
        Me.uccComplaintResolvedDate.TabIndex = 1
        Me.uccComplaintResolvedDate.Tag = "ResolvedDate"
        Me.uccComplaintResolvedDate.Value = CType(resources.GetObject("uccComplaintResolvedDate.Value"), Object)
        '
        'frmComplaintResolved
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 73)
        Me.Controls.Add(Me.uccComplaintResolvedDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDateComplaintResolved)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Complaint_Resolved_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplaintResolved"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Complaint Resolved"
        CType(Me.uccComplaintResolvedDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
