<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClearBusinessDays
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
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblServiceSiteValue As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents CtlDaysSelection As WIC.Windows.Calendar.ctlDaysSelection
    Friend WithEvents CtlWeeksSelection As WIC.Windows.Calendar.ctlWeeksSelection
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents lblWarningText As System.Windows.Forms.Label
    Friend WithEvents ctlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ctlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.lblWarning = New System.Windows.Forms.Label
        Me.lblWarningText = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(56, 80)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(36, 21)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(200, 344)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(280, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'lblServiceSiteValue
        '
        Me.lblServiceSiteValue.ForeColor = System.Drawing.Color.Navy
        Me.lblServiceSiteValue.Location = New System.Drawing.Point(112, 80)
        Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
        Me.lblServiceSiteValue.Size = New System.Drawing.Size(284, 21)
        Me.lblServiceSiteValue.TabIndex = 41
        Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(360, 344)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "&Apply"
        '
        'CtlDaysSelection
        '
        Me.CtlDaysSelection.Location = New System.Drawing.Point(16, 242)
        Me.CtlDaysSelection.Name = "CtlDaysSelection"
        Me.CtlDaysSelection.Size = New System.Drawing.Size(416, 92)
        Me.CtlDaysSelection.TabIndex = 2
        '
        'CtlWeeksSelection
        '
        Me.CtlWeeksSelection.Location = New System.Drawing.Point(16, 144)
        Me.CtlWeeksSelection.Name = "CtlWeeksSelection"
        Me.CtlWeeksSelection.Size = New System.Drawing.Size(420, 96)
        Me.CtlWeeksSelection.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Apply From"
        '
        'ctlDateRange
        '
        Me.ctlDateRange.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
        Me.ctlDateRange.Location = New System.Drawing.Point(112, 116)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.ctlDateRange.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
        Me.ctlDateRange.TabIndex = 0
        '
        'lblWarning
        '
        Me.lblWarning.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(40, 16)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(52, 24)
        Me.lblWarning.TabIndex = 40
        Me.lblWarning.Text = "Warning!"
        '
        'lblWarningText
        '
        Me.lblWarningText.Location = New System.Drawing.Point(112, 16)
        Me.lblWarningText.Name = "lblWarningText"
        Me.lblWarningText.Size = New System.Drawing.Size(304, 56)
        Me.lblWarningText.TabIndex = 41
        '
        'frmClearBusinessDays
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(446, 376)
        Me.Controls.Add(Me.lblWarningText)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.ctlDateRange)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtlWeeksSelection)
        Me.Controls.Add(Me.CtlDaysSelection)
        Me.Controls.Add(Me.lblServiceSiteValue)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Clear_Business_Days_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.[Topic])
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClearBusinessDays"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
