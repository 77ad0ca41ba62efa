<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlReferrals
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    'ctlReferrals overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpOtherProgramsEnrolled As WIC.Windows.Common.GroupBox

    Friend WithEvents grpSelectedPrograms As WIC.Windows.Common.GroupBox
    Friend WithEvents lstAvailablePrograms As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedPrograms As System.Windows.Forms.ListBox
    Friend WithEvents grpAvailablePrograms As WIC.Windows.Common.GroupBox
    Friend WithEvents btnCopyReferrals As System.Windows.Forms.Button
    Friend WithEvents umeSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddReferral As System.Windows.Forms.Button
    Friend WithEvents btnEditReferral As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents tvProgramReferrals As System.Windows.Forms.TreeView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpProgramReferralsByWIC As WIC.Windows.Common.GroupBox
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpOtherProgramsEnrolled = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeSelect = New Infragistics.Win.Misc.UltraButton
        Me.umeRemove = New Infragistics.Win.Misc.UltraButton
        Me.grpAvailablePrograms = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstAvailablePrograms = New System.Windows.Forms.ListBox
        Me.grpSelectedPrograms = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstSelectedPrograms = New System.Windows.Forms.ListBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnCopyReferrals = New System.Windows.Forms.Button
        Me.btnAddReferral = New System.Windows.Forms.Button
        Me.btnEditReferral = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.tvProgramReferrals = New System.Windows.Forms.TreeView
        Me.btnDelete = New System.Windows.Forms.Button
        Me.grpProgramReferralsByWIC = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpOtherProgramsEnrolled.SuspendLayout()
        Me.grpAvailablePrograms.SuspendLayout()
        Me.grpSelectedPrograms.SuspendLayout()
        Me.grpProgramReferralsByWIC.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOtherProgramsEnrolled
        '
        Me.grpOtherProgramsEnrolled.Controls.Add(Me.umeSelect)
        Me.grpOtherProgramsEnrolled.Controls.Add(Me.umeRemove)
        Me.grpOtherProgramsEnrolled.Controls.Add(Me.grpAvailablePrograms)
        Me.grpOtherProgramsEnrolled.Controls.Add(Me.grpSelectedPrograms)
        Me.grpOtherProgramsEnrolled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOtherProgramsEnrolled.Location = New System.Drawing.Point(393, 6)
        Me.grpOtherProgramsEnrolled.Name = "grpOtherProgramsEnrolled"
        Me.grpOtherProgramsEnrolled.Size = New System.Drawing.Size(365, 413)
        Me.grpOtherProgramsEnrolled.TabIndex = 1
        Me.grpOtherProgramsEnrolled.TabStop = False
        Me.grpOtherProgramsEnrolled.Text = "Other Program Enrollment"
        '
        'umeSelect
        '
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeSelect.Appearance = Appearance1
        Me.umeSelect.Location = New System.Drawing.Point(140, 206)
        Me.umeSelect.Name = "umeSelect"
        Me.umeSelect.Size = New System.Drawing.Size(32, 32)
        Me.umeSelect.TabIndex = 8
        '
        'umeRemove
        '
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeRemove.Appearance = Appearance2
        Me.umeRemove.Location = New System.Drawing.Point(182, 206)
        Me.umeRemove.Name = "umeRemove"
        Me.umeRemove.Size = New System.Drawing.Size(32, 32)
        Me.umeRemove.TabIndex = 7
        '
        'grpAvailablePrograms
        '
        Me.grpAvailablePrograms.Controls.Add(Me.lstAvailablePrograms)
        Me.grpAvailablePrograms.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAvailablePrograms.Location = New System.Drawing.Point(12, 11)
        Me.grpAvailablePrograms.Name = "grpAvailablePrograms"
        Me.grpAvailablePrograms.Size = New System.Drawing.Size(342, 189)
        Me.grpAvailablePrograms.TabIndex = 0
        Me.grpAvailablePrograms.TabStop = False
        Me.grpAvailablePrograms.Text = "Available"
        '
        'lstAvailablePrograms
        '
        Me.lstAvailablePrograms.Location = New System.Drawing.Point(8, 17)
        Me.lstAvailablePrograms.Name = "lstAvailablePrograms"
        Me.lstAvailablePrograms.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstAvailablePrograms.Size = New System.Drawing.Size(323, 160)
        Me.lstAvailablePrograms.TabIndex = 0
        '
        'grpSelectedPrograms
        '
        Me.grpSelectedPrograms.Controls.Add(Me.lstSelectedPrograms)
        Me.grpSelectedPrograms.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSelectedPrograms.Location = New System.Drawing.Point(11, 239)
        Me.grpSelectedPrograms.Name = "grpSelectedPrograms"
        Me.grpSelectedPrograms.Size = New System.Drawing.Size(345, 163)
        Me.grpSelectedPrograms.TabIndex = 3
        Me.grpSelectedPrograms.TabStop = False
        Me.grpSelectedPrograms.Text = "Selected"
        '
        'lstSelectedPrograms
        '
        Me.lstSelectedPrograms.Location = New System.Drawing.Point(11, 17)
        Me.lstSelectedPrograms.Name = "lstSelectedPrograms"
        Me.lstSelectedPrograms.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstSelectedPrograms.Size = New System.Drawing.Size(323, 134)
        Me.lstSelectedPrograms.TabIndex = 0
        '
        'btnCopyReferrals
        '
        Me.btnCopyReferrals.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyReferrals.Location = New System.Drawing.Point(22, 425)
        Me.btnCopyReferrals.Name = "btnCopyReferrals"
        Me.btnCopyReferrals.Size = New System.Drawing.Size(108, 23)
        Me.btnCopyReferrals.TabIndex = 5
        Me.btnCopyReferrals.Text = "Cop&y Referrals"
        '
        'btnAddReferral
        '
        Me.btnAddReferral.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddReferral.Location = New System.Drawing.Point(10, 378)
        Me.btnAddReferral.Name = "btnAddReferral"
        Me.btnAddReferral.Size = New System.Drawing.Size(75, 23)
        Me.btnAddReferral.TabIndex = 1
        Me.btnAddReferral.Text = "&Add"
        '
        'btnEditReferral
        '
        Me.btnEditReferral.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditReferral.Location = New System.Drawing.Point(92, 378)
        Me.btnEditReferral.Name = "btnEditReferral"
        Me.btnEditReferral.Size = New System.Drawing.Size(75, 23)
        Me.btnEditReferral.TabIndex = 2
        Me.btnEditReferral.Text = "&Edit"
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(256, 378)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "P&rint"
        '
        'tvProgramReferrals
        '
        Me.tvProgramReferrals.HideSelection = False
        Me.tvProgramReferrals.Location = New System.Drawing.Point(11, 17)
        Me.tvProgramReferrals.Name = "tvProgramReferrals"
        Me.tvProgramReferrals.Size = New System.Drawing.Size(350, 355)
        Me.tvProgramReferrals.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(174, 378)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'grpProgramReferralsByWIC
        '
        Me.grpProgramReferralsByWIC.Controls.Add(Me.btnDelete)
        Me.grpProgramReferralsByWIC.Controls.Add(Me.tvProgramReferrals)
        Me.grpProgramReferralsByWIC.Controls.Add(Me.btnPrint)
        Me.grpProgramReferralsByWIC.Controls.Add(Me.btnEditReferral)
        Me.grpProgramReferralsByWIC.Controls.Add(Me.btnAddReferral)
        Me.grpProgramReferralsByWIC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpProgramReferralsByWIC.Location = New System.Drawing.Point(12, 6)
        Me.grpProgramReferralsByWIC.Name = "grpProgramReferralsByWIC"
        Me.grpProgramReferralsByWIC.Size = New System.Drawing.Size(372, 413)
        Me.grpProgramReferralsByWIC.TabIndex = 0
        Me.grpProgramReferralsByWIC.TabStop = False
        Me.grpProgramReferralsByWIC.Text = "Program Referrals Provided to Participant by WIC"
        '
        'ctlReferrals
        '
        Me.Controls.Add(Me.btnCopyReferrals)
        Me.Controls.Add(Me.grpOtherProgramsEnrolled)
        Me.Controls.Add(Me.grpProgramReferralsByWIC)
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Referrals_and_Other_Programs_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlReferrals"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(770, 458)
        Me.grpOtherProgramsEnrolled.ResumeLayout(False)
        Me.grpAvailablePrograms.ResumeLayout(False)
        Me.grpSelectedPrograms.ResumeLayout(False)
        Me.grpProgramReferralsByWIC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
