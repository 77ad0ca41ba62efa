Partial Public Class frmAddAlert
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpAlertText As WIC.Windows.Common.GroupBox
    Friend WithEvents grpAlertType As WIC.Windows.Common.GroupBox
    Friend WithEvents grpAlertSecurity As WIC.Windows.Common.GroupBox
    Friend WithEvents lblActiveDate As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents txtAlertText As System.Windows.Forms.TextBox
    Protected WithEvents radAlertTypeIndividual As System.Windows.Forms.RadioButton
    Protected WithEvents radAlertTypeHousehold As System.Windows.Forms.RadioButton
    Protected WithEvents radSecurityProtected As System.Windows.Forms.RadioButton
    Protected WithEvents radSecurityNotProtected As System.Windows.Forms.RadioButton
    Protected WithEvents uccActiveDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpAlertText = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtAlertText = New System.Windows.Forms.TextBox
        Me.lblActiveDate = New System.Windows.Forms.Label
        Me.grpAlertType = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radAlertTypeHousehold = New System.Windows.Forms.RadioButton
        Me.radAlertTypeIndividual = New System.Windows.Forms.RadioButton
        Me.grpAlertSecurity = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radSecurityProtected = New System.Windows.Forms.RadioButton
        Me.radSecurityNotProtected = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccActiveDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAlertText.SuspendLayout()
        Me.grpAlertType.SuspendLayout()
        Me.grpAlertSecurity.SuspendLayout()
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAlertText
        '
        Me.grpAlertText.Controls.Add(Me.txtAlertText)
        Me.grpAlertText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlertText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpAlertText.Location = New System.Drawing.Point(8, 56)
        Me.grpAlertText.Name = "grpAlertText"
        Me.grpAlertText.Size = New System.Drawing.Size(620, 192)
        Me.grpAlertText.TabIndex = 8
        Me.grpAlertText.TabStop = False
        Me.grpAlertText.Tag = ""
        Me.grpAlertText.Text = "Alert Text"
        '
        'txtAlertText
        '
        Me.txtAlertText.AcceptsReturn = True
        Me.txtAlertText.BackColor = System.Drawing.SystemColors.Window
        Me.txtAlertText.Location = New System.Drawing.Point(4, 16)
        Me.txtAlertText.MaxLength = 4000
        Me.txtAlertText.Multiline = True
        Me.txtAlertText.Name = "txtAlertText"
        Me.txtAlertText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAlertText.Size = New System.Drawing.Size(612, 172)
        Me.txtAlertText.TabIndex = 9
        Me.txtAlertText.Tag = "AlertText"
        '
        'lblActiveDate
        '
        Me.lblActiveDate.Location = New System.Drawing.Point(8, 20)
        Me.lblActiveDate.Name = "lblActiveDate"
        Me.lblActiveDate.Size = New System.Drawing.Size(72, 16)
        Me.lblActiveDate.TabIndex = 0
        Me.lblActiveDate.Text = "Alert Date"
        Me.lblActiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAlertType
        '
        Me.grpAlertType.Controls.Add(Me.radAlertTypeHousehold)
        Me.grpAlertType.Controls.Add(Me.radAlertTypeIndividual)
        Me.grpAlertType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlertType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpAlertType.Location = New System.Drawing.Point(192, 4)
        Me.grpAlertType.Name = "grpAlertType"
        Me.grpAlertType.Size = New System.Drawing.Size(212, 48)
        Me.grpAlertType.TabIndex = 2
        Me.grpAlertType.TabStop = False
        Me.grpAlertType.Tag = "AlertType"
        Me.grpAlertType.Text = "Alert Type"
        '
        'radAlertTypeHousehold
        '
        Me.radAlertTypeHousehold.Checked = True
        Me.radAlertTypeHousehold.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAlertTypeHousehold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radAlertTypeHousehold.Location = New System.Drawing.Point(24, 24)
        Me.radAlertTypeHousehold.Name = "radAlertTypeHousehold"
        Me.radAlertTypeHousehold.Size = New System.Drawing.Size(88, 16)
        Me.radAlertTypeHousehold.TabIndex = 4
        Me.radAlertTypeHousehold.TabStop = True
        Me.radAlertTypeHousehold.Tag = ""
        Me.radAlertTypeHousehold.Text = "Household"
        '
        'radAlertTypeIndividual
        '
        Me.radAlertTypeIndividual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radAlertTypeIndividual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radAlertTypeIndividual.Location = New System.Drawing.Point(118, 24)
        Me.radAlertTypeIndividual.Name = "radAlertTypeIndividual"
        Me.radAlertTypeIndividual.Size = New System.Drawing.Size(88, 16)
        Me.radAlertTypeIndividual.TabIndex = 3
        Me.radAlertTypeIndividual.Tag = ""
        Me.radAlertTypeIndividual.Text = "Individual"
        '
        'grpAlertSecurity
        '
        Me.grpAlertSecurity.Controls.Add(Me.radSecurityProtected)
        Me.grpAlertSecurity.Controls.Add(Me.radSecurityNotProtected)
        Me.grpAlertSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlertSecurity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpAlertSecurity.Location = New System.Drawing.Point(416, 4)
        Me.grpAlertSecurity.Name = "grpAlertSecurity"
        Me.grpAlertSecurity.Size = New System.Drawing.Size(212, 48)
        Me.grpAlertSecurity.TabIndex = 5
        Me.grpAlertSecurity.TabStop = False
        Me.grpAlertSecurity.Tag = "AlertSecurity"
        Me.grpAlertSecurity.Text = "Alert Security"
        '
        'radSecurityProtected
        '
        Me.radSecurityProtected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSecurityProtected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radSecurityProtected.Location = New System.Drawing.Point(112, 24)
        Me.radSecurityProtected.Name = "radSecurityProtected"
        Me.radSecurityProtected.Size = New System.Drawing.Size(88, 16)
        Me.radSecurityProtected.TabIndex = 7
        Me.radSecurityProtected.Tag = ""
        Me.radSecurityProtected.Text = "Protected"
        '
        'radSecurityNotProtected
        '
        Me.radSecurityNotProtected.Checked = True
        Me.radSecurityNotProtected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSecurityNotProtected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radSecurityNotProtected.Location = New System.Drawing.Point(16, 24)
        Me.radSecurityNotProtected.Name = "radSecurityNotProtected"
        Me.radSecurityNotProtected.Size = New System.Drawing.Size(88, 16)
        Me.radSecurityNotProtected.TabIndex = 6
        Me.radSecurityNotProtected.TabStop = True
        Me.radSecurityNotProtected.Tag = ""
        Me.radSecurityNotProtected.Text = "Not Protected"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(460, 260)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(540, 260)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'uccActiveDate
        '
        Me.uccActiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccActiveDate.DateButtons.Add(UltraDateButton1)
        Me.uccActiveDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccActiveDate.Location = New System.Drawing.Point(84, 16)
        Me.uccActiveDate.MonthScrollChange = 1
        Me.uccActiveDate.Name = "uccActiveDate"
        Me.uccActiveDate.NonAutoSizeHeight = 23
        Me.uccActiveDate.Size = New System.Drawing.Size(100, 21)
        Me.uccActiveDate.TabIndex = 1
        Me.uccActiveDate.Tag = "ActiveDate"
        Me.uccActiveDate.Value = New Date(2013, 3, 1, 0, 0, 0, 0)
        Me.uccActiveDate.YearScrollChange = 1
        '
        'frmAddAlert
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(638, 292)
        Me.Controls.Add(Me.uccActiveDate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpAlertSecurity)
        Me.Controls.Add(Me.grpAlertType)
        Me.Controls.Add(Me.lblActiveDate)
        Me.Controls.Add(Me.grpAlertText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Alert_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddAlert"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpAlertText.ResumeLayout(False)
        Me.grpAlertText.PerformLayout()
        Me.grpAlertType.ResumeLayout(False)
        Me.grpAlertSecurity.ResumeLayout(False)
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
