Partial Public Class frmAddAppointmentType
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Component Allocator "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblShortDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtShortDescription As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblAppointmentReminderInterval As System.Windows.Forms.Label
    Friend WithEvents umeAppointmentReminderInterval As WIC.Windows.Common.UltraMaskedEditControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddAppointmentType))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblShortDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtShortDescription = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblAppointmentReminderInterval = New System.Windows.Forms.Label
        Me.umeAppointmentReminderInterval = New WIC.Windows.Common.UltraMaskedEditControl
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(412, 68)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(332, 68)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lblDescription
        '
        Me.lblDescription.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDescription.Location = New System.Drawing.Point(56, 12)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(68, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShortDescription
        '
        Me.lblShortDescription.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblShortDescription.Location = New System.Drawing.Point(32, 36)
        Me.lblShortDescription.Name = "lblShortDescription"
        Me.lblShortDescription.Size = New System.Drawing.Size(92, 20)
        Me.lblShortDescription.TabIndex = 2
        Me.lblShortDescription.Text = "Short Description"
        Me.lblShortDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(128, 12)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(360, 20)
        Me.txtDescription.TabIndex = 1
        Me.txtDescription.Tag = "Description"
        Me.txtDescription.Text = ""
        '
        'txtShortDescription
        '
        Me.txtShortDescription.Location = New System.Drawing.Point(128, 36)
        Me.txtShortDescription.MaxLength = 10
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Size = New System.Drawing.Size(80, 20)
        Me.txtShortDescription.TabIndex = 2
        Me.txtShortDescription.Tag = "ShortDescription"
        Me.txtShortDescription.Text = ""
        '
        'lblAppointmentReminderInterval
        '
        Me.lblAppointmentReminderInterval.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAppointmentReminderInterval.Location = New System.Drawing.Point(12, 60)
        Me.lblAppointmentReminderInterval.Name = "lblAppointmentReminderInterval"
        Me.lblAppointmentReminderInterval.Size = New System.Drawing.Size(108, 20)
        Me.lblAppointmentReminderInterval.TabIndex = 5
        Me.lblAppointmentReminderInterval.Text = "Reminder Interval"
        Me.lblAppointmentReminderInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeAppointmentReminderInterval
        '
        Me.umeAppointmentReminderInterval.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeAppointmentReminderInterval.InputMask = "99"
        Me.umeAppointmentReminderInterval.Location = New System.Drawing.Point(128, 60)
        Me.umeAppointmentReminderInterval.Name = "umeAppointmentReminderInterval"
        Me.umeAppointmentReminderInterval.PadChar = Microsoft.VisualBasic.ChrW(45)
        Me.umeAppointmentReminderInterval.PromptChar = Microsoft.VisualBasic.ChrW(32)
        Me.umeAppointmentReminderInterval.Size = New System.Drawing.Size(40, 20)
        Me.umeAppointmentReminderInterval.TabIndex = 3
        Me.umeAppointmentReminderInterval.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeAppointmentReminderInterval.Tag = "ReminderInterval"
        '
        'frmAddAppointmentType
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(494, 99)
        Me.Controls.Add(Me.umeAppointmentReminderInterval)
        Me.Controls.Add(Me.lblAppointmentReminderInterval)
        Me.Controls.Add(Me.txtShortDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblShortDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Appointment_Type_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddAppointmentType"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Title
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
