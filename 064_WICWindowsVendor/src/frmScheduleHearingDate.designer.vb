Partial Class frmScheduleHearingDate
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

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDateOfHearing As System.Windows.Forms.Label
    Friend WithEvents uccDateOfHearing As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim NoneDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduleHearingDate))
        Me.lblDateOfHearing = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDateOfHearing = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateOfHearing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateOfHearing
        '
        Me.lblDateOfHearing.Location = New System.Drawing.Point(40, 12)
        Me.lblDateOfHearing.Name = "lblDateOfHearing"
        Me.lblDateOfHearing.Size = New System.Drawing.Size(84, 23)
        Me.lblDateOfHearing.TabIndex = 19
        Me.lblDateOfHearing.Text = "Date of Hearing"
        Me.lblDateOfHearing.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'uccDateOfHearing
        '
        Me.uccDateOfHearing.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfHearing.DateButtons.Add(NoneDateButton1)
        Me.uccDateOfHearing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccDateOfHearing.Location = New System.Drawing.Point(128, 13)
        Me.uccDateOfHearing.Name = "uccDateOfHearing"
        Me.uccDateOfHearing.NonAutoSizeHeight = 23
        Me.uccDateOfHearing.NullDateLabel = ""
        Me.uccDateOfHearing.ScrollChange = 0
        Me.uccDateOfHearing.Size = New System.Drawing.Size(101, 21)
        Me.uccDateOfHearing.TabIndex = 1
        Me.uccDateOfHearing.Tag = "DateOfHearing"
        Me.uccDateOfHearing.Value = resources.GetObject("uccDateOfHearing.Value")
        '
        'frmScheduleHearingDate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 73)
        Me.Controls.Add(Me.uccDateOfHearing)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDateOfHearing)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduleHearingDate"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hearing"
        CType(Me.uccDateOfHearing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
