Partial Class frmEditAppointmentType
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

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents grpDefaultDuration As System.Windows.Forms.GroupBox
    Friend WithEvents dgDefaultDuration As WIC.Windows.Common.DataGrid
    Friend WithEvents chkSystemDefined As System.Windows.Forms.CheckBox
    Friend WithEvents txtShortDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblShortDescription As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.grpDefaultDuration = New System.Windows.Forms.GroupBox
        Me.dgDefaultDuration = New WIC.Windows.Common.DataGrid
        Me.chkSystemDefined = New System.Windows.Forms.CheckBox
        Me.txtShortDescription = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblShortDescription = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.umeAppointmentReminderInterval = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblAppointmentReminderInterval = New System.Windows.Forms.Label
        Me.grpDefaultDuration.SuspendLayout()
        CType(Me.dgDefaultDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(384, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(300, 304)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'grpDefaultDuration
        '
        Me.grpDefaultDuration.Controls.Add(Me.dgDefaultDuration)
        Me.grpDefaultDuration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDefaultDuration.Location = New System.Drawing.Point(8, 124)
        Me.grpDefaultDuration.Name = "grpDefaultDuration"
        Me.grpDefaultDuration.Size = New System.Drawing.Size(456, 168)
        Me.grpDefaultDuration.TabIndex = 5
        Me.grpDefaultDuration.TabStop = False
        Me.grpDefaultDuration.Text = "Default Duration"
        '
        'dgDefaultDuration
        '
        Me.dgDefaultDuration.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgDefaultDuration.CaptionVisible = False
        Me.dgDefaultDuration.DataMember = ""
        Me.dgDefaultDuration.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDefaultDuration.Location = New System.Drawing.Point(8, 16)
        Me.dgDefaultDuration.Mode = WIC.Windows.Common.SelectionMode.Navigate
        Me.dgDefaultDuration.Name = "dgDefaultDuration"
        Me.dgDefaultDuration.RowHeadersVisible = False
        Me.dgDefaultDuration.Size = New System.Drawing.Size(440, 144)
        Me.dgDefaultDuration.TabIndex = 0
        '
        'chkSystemDefined
        '
        Me.chkSystemDefined.Enabled = False
        Me.chkSystemDefined.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSystemDefined.Location = New System.Drawing.Point(128, 100)
        Me.chkSystemDefined.Name = "chkSystemDefined"
        Me.chkSystemDefined.Size = New System.Drawing.Size(124, 20)
        Me.chkSystemDefined.TabIndex = 4
        Me.chkSystemDefined.Text = "System Defined"
        '
        'txtShortDescription
        '
        Me.txtShortDescription.Location = New System.Drawing.Point(128, 44)
        Me.txtShortDescription.MaxLength = 10
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Size = New System.Drawing.Size(156, 20)
        Me.txtShortDescription.TabIndex = 3
        Me.txtShortDescription.Tag = "ShortDescription"
        Me.txtShortDescription.Text = ""
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(128, 16)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(300, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        Me.txtDescription.Text = ""
        '
        'lblShortDescription
        '
        Me.lblShortDescription.Location = New System.Drawing.Point(24, 44)
        Me.lblShortDescription.Name = "lblShortDescription"
        Me.lblShortDescription.Size = New System.Drawing.Size(100, 20)
        Me.lblShortDescription.TabIndex = 2
        Me.lblShortDescription.Text = "Short Description"
        Me.lblShortDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(48, 16)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(76, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HelpProvider1
        '
        '
        'umeAppointmentReminderInterval
        '
        Me.umeAppointmentReminderInterval.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeAppointmentReminderInterval.InputMask = "99"
        Me.umeAppointmentReminderInterval.Location = New System.Drawing.Point(128, 72)
        Me.umeAppointmentReminderInterval.Name = "umeAppointmentReminderInterval"
        Me.umeAppointmentReminderInterval.PadChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.umeAppointmentReminderInterval.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeAppointmentReminderInterval.Size = New System.Drawing.Size(40, 20)
        Me.umeAppointmentReminderInterval.TabIndex = 13
        Me.umeAppointmentReminderInterval.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeAppointmentReminderInterval.Tag = "ReminderInterval"
        '
        'lblAppointmentReminderInterval
        '
        Me.lblAppointmentReminderInterval.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAppointmentReminderInterval.Location = New System.Drawing.Point(16, 72)
        Me.lblAppointmentReminderInterval.Name = "lblAppointmentReminderInterval"
        Me.lblAppointmentReminderInterval.Size = New System.Drawing.Size(108, 20)
        Me.lblAppointmentReminderInterval.TabIndex = 12
        Me.lblAppointmentReminderInterval.Text = "Reminder Interval"
        Me.lblAppointmentReminderInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmEditAppointmentType
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(472, 331)
        Me.Controls.Add(Me.umeAppointmentReminderInterval)
        Me.Controls.Add(Me.lblAppointmentReminderInterval)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpDefaultDuration)
        Me.Controls.Add(Me.chkSystemDefined)
        Me.Controls.Add(Me.txtShortDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblShortDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Appointment_Type_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditAppointmentType"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEditAppointmentType"
        Me.grpDefaultDuration.ResumeLayout(False)
        CType(Me.dgDefaultDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents umeAppointmentReminderInterval As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblAppointmentReminderInterval As System.Windows.Forms.Label
End Class
