<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReferralContact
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

    Protected WithEvents lblDateOfReferral As System.Windows.Forms.Label
    Protected WithEvents uccReferralDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Protected WithEvents ctlAvailableAgencies As System.Windows.Forms.ListControl
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents grpReferral As System.Windows.Forms.GroupBox
    Friend WithEvents grpAvailable As System.Windows.Forms.GroupBox
    Friend WithEvents CtlReferralProgramsView As ctlReferralProgramsView
    Friend WithEvents umeAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grpSelected As System.Windows.Forms.GroupBox
    Friend WithEvents CtlReferralProgramsSelected As ctlReferralProgramsView
    Friend WithEvents tlpPrograms As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpMovePrograms As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReferralContact))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblDateOfReferral = New System.Windows.Forms.Label
        Me.uccReferralDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpReferral = New System.Windows.Forms.GroupBox
        Me.tlpPrograms = New System.Windows.Forms.TableLayoutPanel
        Me.grpAvailable = New System.Windows.Forms.GroupBox
        Me.CtlReferralProgramsView = New ctlReferralProgramsView
        Me.grpSelected = New System.Windows.Forms.GroupBox
        Me.CtlReferralProgramsSelected = New ctlReferralProgramsView
        Me.tlpMovePrograms = New System.Windows.Forms.TableLayoutPanel
        Me.umeAdd = New Infragistics.Win.Misc.UltraButton
        Me.umeRemove = New Infragistics.Win.Misc.UltraButton
        CType(Me.uccReferralDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReferral.SuspendLayout()
        Me.tlpPrograms.SuspendLayout()
        Me.grpAvailable.SuspendLayout()
        Me.grpSelected.SuspendLayout()
        Me.tlpMovePrograms.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDateOfReferral
        '
        Me.lblDateOfReferral.Location = New System.Drawing.Point(12, 12)
        Me.lblDateOfReferral.Name = "lblDateOfReferral"
        Me.lblDateOfReferral.Size = New System.Drawing.Size(73, 21)
        Me.lblDateOfReferral.TabIndex = 6
        Me.lblDateOfReferral.Text = "Contact Date"
        Me.lblDateOfReferral.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uccReferralDate
        '
        Me.uccReferralDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccReferralDate.DateButtons.Add(DateButton1)
        Me.uccReferralDate.Format = "MM/dd/yyyy"
        Me.uccReferralDate.Location = New System.Drawing.Point(86, 12)
        Me.uccReferralDate.Name = "uccReferralDate"
        Me.uccReferralDate.NonAutoSizeHeight = 24
        Me.uccReferralDate.NullDateLabel = ""
        Me.uccReferralDate.Size = New System.Drawing.Size(88, 21)
        Me.uccReferralDate.TabIndex = 0
        Me.uccReferralDate.Tag = "Contact Date"
        Me.uccReferralDate.Value = CType(resources.GetObject("uccReferralDate.Value"), Object)
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(618, 441)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(706, 441)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'grpReferral
        '
        Me.grpReferral.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpReferral.Controls.Add(Me.tlpPrograms)
        Me.grpReferral.Location = New System.Drawing.Point(13, 42)
        Me.grpReferral.Name = "grpReferral"
        Me.grpReferral.Size = New System.Drawing.Size(768, 393)
        Me.grpReferral.TabIndex = 1
        Me.grpReferral.TabStop = False
        Me.grpReferral.Text = "Programs for Referral"
        '
        'tlpPrograms
        '
        Me.tlpPrograms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpPrograms.ColumnCount = 3
        Me.tlpPrograms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPrograms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpPrograms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPrograms.Controls.Add(Me.grpAvailable, 0, 0)
        Me.tlpPrograms.Controls.Add(Me.grpSelected, 2, 0)
        Me.tlpPrograms.Controls.Add(Me.tlpMovePrograms, 1, 0)
        Me.tlpPrograms.Location = New System.Drawing.Point(6, 19)
        Me.tlpPrograms.Name = "tlpPrograms"
        Me.tlpPrograms.RowCount = 1
        Me.tlpPrograms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrograms.Size = New System.Drawing.Size(756, 368)
        Me.tlpPrograms.TabIndex = 0
        '
        'grpAvailable
        '
        Me.grpAvailable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAvailable.Controls.Add(Me.CtlReferralProgramsView)
        Me.grpAvailable.Location = New System.Drawing.Point(3, 3)
        Me.grpAvailable.Name = "grpAvailable"
        Me.grpAvailable.Size = New System.Drawing.Size(347, 362)
        Me.grpAvailable.TabIndex = 0
        Me.grpAvailable.TabStop = False
        Me.grpAvailable.Text = "Available"
        '
        'CtlReferralProgramsView
        '
        Me.CtlReferralProgramsView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlReferralProgramsView.Location = New System.Drawing.Point(3, 13)
        Me.CtlReferralProgramsView.Name = "CtlReferralProgramsView"
        Me.CtlReferralProgramsView.ReferralItems = Nothing
        Me.CtlReferralProgramsView.ShowOrganizations = False
        Me.CtlReferralProgramsView.Size = New System.Drawing.Size(341, 347)
        Me.CtlReferralProgramsView.TabIndex = 0
        Me.CtlReferralProgramsView.Tag = "Available Referrals"
        '
        'grpSelected
        '
        Me.grpSelected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSelected.Controls.Add(Me.CtlReferralProgramsSelected)
        Me.grpSelected.Location = New System.Drawing.Point(406, 3)
        Me.grpSelected.Name = "grpSelected"
        Me.grpSelected.Size = New System.Drawing.Size(347, 362)
        Me.grpSelected.TabIndex = 2
        Me.grpSelected.TabStop = False
        Me.grpSelected.Text = "Selected"
        '
        'CtlReferralProgramsSelected
        '
        Me.CtlReferralProgramsSelected.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlReferralProgramsSelected.Location = New System.Drawing.Point(3, 13)
        Me.CtlReferralProgramsSelected.Name = "CtlReferralProgramsSelected"
        Me.CtlReferralProgramsSelected.ReferralItems = Nothing
        Me.CtlReferralProgramsSelected.ShowOrganizations = False
        Me.CtlReferralProgramsSelected.Size = New System.Drawing.Size(341, 347)
        Me.CtlReferralProgramsSelected.TabIndex = 0
        Me.CtlReferralProgramsSelected.Tag = "Selected Referrals"
        '
        'tlpMovePrograms
        '
        Me.tlpMovePrograms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpMovePrograms.ColumnCount = 1
        Me.tlpMovePrograms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMovePrograms.Controls.Add(Me.umeAdd, 0, 0)
        Me.tlpMovePrograms.Controls.Add(Me.umeRemove, 0, 1)
        Me.tlpMovePrograms.Location = New System.Drawing.Point(353, 0)
        Me.tlpMovePrograms.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMovePrograms.Name = "tlpMovePrograms"
        Me.tlpMovePrograms.RowCount = 2
        Me.tlpMovePrograms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMovePrograms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMovePrograms.Size = New System.Drawing.Size(50, 368)
        Me.tlpMovePrograms.TabIndex = 1
        '
        'umeAdd
        '
        Me.umeAdd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeAdd.Appearance = Appearance2
        Me.umeAdd.Location = New System.Drawing.Point(9, 149)
        Me.umeAdd.Name = "umeAdd"
        Me.umeAdd.Size = New System.Drawing.Size(32, 32)
        Me.umeAdd.TabIndex = 0
        '
        'umeRemove
        '
        Me.umeRemove.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeRemove.Appearance = Appearance1
        Me.umeRemove.Location = New System.Drawing.Point(9, 187)
        Me.umeRemove.Name = "umeRemove"
        Me.umeRemove.Size = New System.Drawing.Size(32, 32)
        Me.umeRemove.TabIndex = 1
        '
        'frmReferralContact
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(792, 477)
        Me.Controls.Add(Me.grpReferral)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.uccReferralDate)
        Me.Controls.Add(Me.lblDateOfReferral)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 504)
        Me.Name = "frmReferralContact"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReferralContact"
        CType(Me.uccReferralDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReferral.ResumeLayout(False)
        Me.tlpPrograms.ResumeLayout(False)
        Me.grpAvailable.ResumeLayout(False)
        Me.grpSelected.ResumeLayout(False)
        Me.tlpMovePrograms.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
