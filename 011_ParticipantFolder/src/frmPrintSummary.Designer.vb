Partial Public Class frmPrintSummary
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpCertPeriods As System.Windows.Forms.GroupBox
    Friend WithEvents dgParticipantSummary As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgParticipantSummary = New WIC.Windows.Common.DataGrid()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpCertPeriods = New System.Windows.Forms.GroupBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.dgParticipantSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCertPeriods.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgParticipantSummary
        '
        Me.dgParticipantSummary.AllowNavigation = False
        Me.dgParticipantSummary.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgParticipantSummary.CaptionVisible = False
        Me.dgParticipantSummary.DataMember = ""
        Me.dgParticipantSummary.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgParticipantSummary.Location = New System.Drawing.Point(4, 16)
        Me.dgParticipantSummary.Mode = WIC.Windows.Common.SelectionMode.One
        Me.dgParticipantSummary.Name = "dgParticipantSummary"
        Me.dgParticipantSummary.Size = New System.Drawing.Size(272, 144)
        Me.dgParticipantSummary.TabIndex = 1
        Me.dgParticipantSummary.Tag = "CertPeriod"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(132, 180)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(212, 180)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'grpCertPeriods
        '
        Me.grpCertPeriods.Controls.Add(Me.dgParticipantSummary)
        Me.grpCertPeriods.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCertPeriods.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCertPeriods.Location = New System.Drawing.Point(8, 4)
        Me.grpCertPeriods.Name = "grpCertPeriods"
        Me.grpCertPeriods.Size = New System.Drawing.Size(280, 164)
        Me.grpCertPeriods.TabIndex = 9
        Me.grpCertPeriods.TabStop = False
        Me.grpCertPeriods.Text = "Select Certification Period for Summary"
        '
        'frmPrintSummary
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(294, 211)
        Me.Controls.Add(Me.grpCertPeriods)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Produce_Participant_Summary_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintSummary"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SystemExceptionMessage = ""
        Me.Text = "Produce Participant Summary"
        CType(Me.dgParticipantSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCertPeriods.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
