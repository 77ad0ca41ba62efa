Partial Class frmFinalDisposition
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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinalDisposition))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.cboOutcomeType = New System.Windows.Forms.ComboBox
        Me.lblOutcome = New System.Windows.Forms.Label
        Me.lblDateAppealFiled = New System.Windows.Forms.Label
        Me.grpRemoveSanctionPoints = New System.Windows.Forms.GroupBox
        Me.chkRemoveSanctionPoints = New System.Windows.Forms.CheckBox
        Me.umePointsToRemove = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblPointsToRemove = New System.Windows.Forms.Label
        Me.uccFinalDispositionDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpComments.SuspendLayout()
        Me.grpRemoveSanctionPoints.SuspendLayout()
        CType(Me.uccFinalDispositionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(316, 232)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(236, 232)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'grpComments
        '
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpComments.Location = New System.Drawing.Point(8, 124)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(384, 96)
        Me.grpComments.TabIndex = 3
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.Location = New System.Drawing.Point(4, 14)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(376, 78)
        Me.txtComments.TabIndex = 0
        '
        'cboOutcomeType
        '
        Me.cboOutcomeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOutcomeType.Location = New System.Drawing.Point(132, 36)
        Me.cboOutcomeType.Name = "cboOutcomeType"
        Me.cboOutcomeType.Size = New System.Drawing.Size(259, 21)
        Me.cboOutcomeType.TabIndex = 1
        Me.cboOutcomeType.Tag = "Outcome"
        '
        'lblOutcome
        '
        Me.lblOutcome.Location = New System.Drawing.Point(45, 36)
        Me.lblOutcome.Name = "lblOutcome"
        Me.lblOutcome.Size = New System.Drawing.Size(79, 23)
        Me.lblOutcome.TabIndex = 2
        Me.lblOutcome.Text = "Outcome"
        Me.lblOutcome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateAppealFiled
        '
        Me.lblDateAppealFiled.Location = New System.Drawing.Point(-15, 5)
        Me.lblDateAppealFiled.Name = "lblDateAppealFiled"
        Me.lblDateAppealFiled.Size = New System.Drawing.Size(139, 23)
        Me.lblDateAppealFiled.TabIndex = 0
        Me.lblDateAppealFiled.Text = "Review Decision Date"
        Me.lblDateAppealFiled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpRemoveSanctionPoints
        '
        Me.grpRemoveSanctionPoints.Controls.Add(Me.chkRemoveSanctionPoints)
        Me.grpRemoveSanctionPoints.Controls.Add(Me.umePointsToRemove)
        Me.grpRemoveSanctionPoints.Controls.Add(Me.lblPointsToRemove)
        Me.grpRemoveSanctionPoints.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRemoveSanctionPoints.Location = New System.Drawing.Point(132, 64)
        Me.grpRemoveSanctionPoints.Name = "grpRemoveSanctionPoints"
        Me.grpRemoveSanctionPoints.Size = New System.Drawing.Size(259, 52)
        Me.grpRemoveSanctionPoints.TabIndex = 2
        Me.grpRemoveSanctionPoints.TabStop = False
        Me.grpRemoveSanctionPoints.Text = "       Remove Sanction Points"
        '
        'chkRemoveSanctionPoints
        '
        Me.chkRemoveSanctionPoints.Location = New System.Drawing.Point(8, -1)
        Me.chkRemoveSanctionPoints.Name = "chkRemoveSanctionPoints"
        Me.chkRemoveSanctionPoints.Size = New System.Drawing.Size(16, 16)
        Me.chkRemoveSanctionPoints.TabIndex = 0
        '
        'umePointsToRemove
        '
        Me.umePointsToRemove.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Numeric
        Me.umePointsToRemove.Enabled = False
        Me.umePointsToRemove.InputMask = "999"
        Me.umePointsToRemove.Location = New System.Drawing.Point(160, 20)
        Me.umePointsToRemove.Name = "umePointsToRemove"
        Me.umePointsToRemove.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePointsToRemove.Size = New System.Drawing.Size(36, 20)
        Me.umePointsToRemove.TabIndex = 1
        Me.umePointsToRemove.Tag = "PointstoRemove"
        '
        'lblPointsToRemove
        '
        Me.lblPointsToRemove.Location = New System.Drawing.Point(60, 20)
        Me.lblPointsToRemove.Name = "lblPointsToRemove"
        Me.lblPointsToRemove.Size = New System.Drawing.Size(96, 23)
        Me.lblPointsToRemove.TabIndex = 6
        Me.lblPointsToRemove.Text = "Points to Remove"
        Me.lblPointsToRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFinalDispositionDate
        '
        Me.uccFinalDispositionDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFinalDispositionDate.DateButtons.Add(DateButton1)
        Me.uccFinalDispositionDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccFinalDispositionDate.Location = New System.Drawing.Point(132, 7)
        Me.uccFinalDispositionDate.MonthScrollChange = 1
        Me.uccFinalDispositionDate.Name = "uccFinalDispositionDate"
        Me.uccFinalDispositionDate.NonAutoSizeHeight = 23
        Me.uccFinalDispositionDate.NullDateLabel = ""
        Me.uccFinalDispositionDate.Size = New System.Drawing.Size(92, 21)
        Me.uccFinalDispositionDate.TabIndex = 0
        Me.uccFinalDispositionDate.Tag = "FinalDispositionDate"
        Me.uccFinalDispositionDate.Value = resources.GetObject("uccFinalDispositionDate.Value")
        Me.uccFinalDispositionDate.YearScrollChange = 1
        '
        'frmFinalDisposition
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(400, 261)
        Me.Controls.Add(Me.uccFinalDispositionDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.cboOutcomeType)
        Me.Controls.Add(Me.lblDateAppealFiled)
        Me.Controls.Add(Me.lblOutcome)
        Me.Controls.Add(Me.grpRemoveSanctionPoints)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinalDisposition"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Final Disposition"
        Me.grpComments.ResumeLayout(False)
        Me.grpComments.PerformLayout()
        Me.grpRemoveSanctionPoints.ResumeLayout(False)
        Me.grpRemoveSanctionPoints.PerformLayout()
        CType(Me.uccFinalDispositionDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents lblOutcome As System.Windows.Forms.Label
    Friend WithEvents lblDateAppealFiled As System.Windows.Forms.Label
    Friend WithEvents grpRemoveSanctionPoints As System.Windows.Forms.GroupBox
    Friend WithEvents lblPointsToRemove As System.Windows.Forms.Label
    Friend WithEvents cboOutcomeType As System.Windows.Forms.ComboBox
    Friend WithEvents uccFinalDispositionDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents umePointsToRemove As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents chkRemoveSanctionPoints As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
