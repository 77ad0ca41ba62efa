<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplicateDay
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents CtlDaysSelection As WIC.Windows.Calendar.ctlDaysSelection
    Friend WithEvents CtlWeeksSelection As WIC.Windows.Calendar.ctlWeeksSelection
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblServiceSiteValue = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.CtlDaysSelection = New WIC.Windows.Calendar.ctlDaysSelection
        Me.CtlWeeksSelection = New WIC.Windows.Calendar.ctlWeeksSelection
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.Label1 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(45, 16)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(36, 21)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(200, 303)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(280, 303)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblServiceSiteValue
        '
        Me.lblServiceSiteValue.ForeColor = System.Drawing.Color.Navy
        Me.lblServiceSiteValue.Location = New System.Drawing.Point(96, 16)
        Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
        Me.lblServiceSiteValue.Size = New System.Drawing.Size(336, 21)
        Me.lblServiceSiteValue.TabIndex = 0
        Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(360, 303)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "&Apply"
        '
        'CtlDaysSelection
        '
        Me.CtlDaysSelection.Location = New System.Drawing.Point(16, 192)
        Me.CtlDaysSelection.Name = "CtlDaysSelection"
        Me.CtlDaysSelection.Size = New System.Drawing.Size(416, 92)
        Me.CtlDaysSelection.TabIndex = 3
        '
        'CtlWeeksSelection
        '
        Me.CtlWeeksSelection.Location = New System.Drawing.Point(16, 88)
        Me.CtlWeeksSelection.Name = "CtlWeeksSelection"
        Me.CtlWeeksSelection.Size = New System.Drawing.Size(420, 96)
        Me.CtlWeeksSelection.TabIndex = 2
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(96, 56)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Apply from"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmReplicateDay
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(446, 336)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtlDateRange)
        Me.Controls.Add(Me.CtlWeeksSelection)
        Me.Controls.Add(Me.CtlDaysSelection)
        Me.Controls.Add(Me.lblServiceSiteValue)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Replicate_Day_to_New_Days_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReplicateDay"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
