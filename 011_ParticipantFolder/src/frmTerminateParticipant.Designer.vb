Partial Class frmTerminateParticipant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTerminationReason As System.Windows.Forms.Label
    Friend WithEvents lblTerminationDate As System.Windows.Forms.Label
    Friend WithEvents uccTerminationDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents cboTerminationReason As System.Windows.Forms.ComboBox
    Friend WithEvents chkCreateTerminationNotice As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTerminateParticipant))
        Me.cboTerminationReason = New System.Windows.Forms.ComboBox
        Me.lblTerminationReason = New System.Windows.Forms.Label
        Me.lblTerminationDate = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccTerminationDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.chkCreateTerminationNotice = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccTerminationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboTerminationReason
        '
        Me.cboTerminationReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTerminationReason.Location = New System.Drawing.Point(152, 40)
        Me.cboTerminationReason.Name = "cboTerminationReason"
        Me.cboTerminationReason.Size = New System.Drawing.Size(240, 21)
        Me.cboTerminationReason.TabIndex = 2
        Me.cboTerminationReason.Tag = "TerminationReason"
        '
        'lblTerminationReason
        '
        Me.lblTerminationReason.Location = New System.Drawing.Point(8, 40)
        Me.lblTerminationReason.Name = "lblTerminationReason"
        Me.lblTerminationReason.Size = New System.Drawing.Size(136, 16)
        Me.lblTerminationReason.TabIndex = 2
        Me.lblTerminationReason.Text = "Termination Reason"
        Me.lblTerminationReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTerminationDate
        '
        Me.lblTerminationDate.Location = New System.Drawing.Point(8, 8)
        Me.lblTerminationDate.Name = "lblTerminationDate"
        Me.lblTerminationDate.Size = New System.Drawing.Size(136, 16)
        Me.lblTerminationDate.TabIndex = 0
        Me.lblTerminationDate.Text = "Termination Date"
        Me.lblTerminationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(312, 99)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 99)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'uccTerminationDate
        '
        Me.uccTerminationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccTerminationDate.DateButtons.Add(DateButton1)
        Me.uccTerminationDate.Format = "MM/dd/yyyy"
        Me.uccTerminationDate.Location = New System.Drawing.Point(152, 8)
        Me.uccTerminationDate.Name = "uccTerminationDate"
        Me.uccTerminationDate.NonAutoSizeHeight = 24
        Me.uccTerminationDate.NullDateLabel = ""
        Me.uccTerminationDate.Size = New System.Drawing.Size(86, 21)
        Me.uccTerminationDate.TabIndex = 1
        Me.uccTerminationDate.Tag = "TerminationDate"
        Me.uccTerminationDate.Value = resources.GetObject("uccTerminationDate.Value")
        '
        'chkCreateTerminationNotice
        '
        Me.chkCreateTerminationNotice.Location = New System.Drawing.Point(132, 72)
        Me.chkCreateTerminationNotice.Name = "chkCreateTerminationNotice"
        Me.chkCreateTerminationNotice.Size = New System.Drawing.Size(256, 24)
        Me.chkCreateTerminationNotice.TabIndex = 3
        Me.chkCreateTerminationNotice.Tag = "CreateTerminationNotice"
        Me.chkCreateTerminationNotice.Text = "Generate Official Notification"
        '
        'frmTerminateParticipant
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 132)
        Me.Controls.Add(Me.chkCreateTerminationNotice)
        Me.Controls.Add(Me.uccTerminationDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTerminationDate)
        Me.Controls.Add(Me.cboTerminationReason)
        Me.Controls.Add(Me.lblTerminationReason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Manually_Terminate_Participant_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTerminateParticipant"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manually Terminate Participant"
        CType(Me.uccTerminationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
