<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSnap
    Inherits frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim dateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSnap))
        dateButton3 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblActivity = New System.Windows.Forms.Label
        Me.cboActivity = New System.Windows.Forms.ComboBox
        Me.lblSnapActionDate = New System.Windows.Forms.Label
        Me.uccSnapActionDate = New WIC.Windows.Common.CalendarControl
        Me.uccEffectiveDate = New WIC.Windows.Common.CalendarControl
        Me.lblEffectiveDate = New System.Windows.Forms.Label
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblAmountCollected = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GrpNote = New System.Windows.Forms.GroupBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.uccAmountCollected = New WIC.Windows.Common.UltraNumericEditorControl
        Me.chkIsPermanentDisqualification = New System.Windows.Forms.CheckBox
        Me.pnlIsPermanentDisqualification = New System.Windows.Forms.Panel
        Me.lblIsPermanentDisqualification = New System.Windows.Forms.Label
        CType(Me.uccSnapActionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpNote.SuspendLayout()
        CType(Me.uccAmountCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIsPermanentDisqualification.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblActivity
        '
        Me.lblActivity.AutoSize = True
        Me.lblActivity.Location = New System.Drawing.Point(72, 16)
        Me.lblActivity.Name = "lblActivity"
        Me.lblActivity.Size = New System.Drawing.Size(37, 13)
        Me.lblActivity.TabIndex = 0
        Me.lblActivity.Text = "Action"
        '
        'cboActivity
        '
        Me.cboActivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActivity.FormattingEnabled = True
        Me.cboActivity.Location = New System.Drawing.Point(125, 12)
        Me.cboActivity.Name = "cboActivity"
        Me.cboActivity.Size = New System.Drawing.Size(186, 21)
        Me.cboActivity.TabIndex = 1
        Me.cboActivity.Tag = "SNAPActionId"
        '
        'lblSnapActionDate
        '
        Me.lblSnapActionDate.AutoSize = True
        Me.lblSnapActionDate.Location = New System.Drawing.Point(14, 49)
        Me.lblSnapActionDate.Name = "lblSnapActionDate"
        Me.lblSnapActionDate.Size = New System.Drawing.Size(95, 13)
        Me.lblSnapActionDate.TabIndex = 2
        Me.lblSnapActionDate.Text = "SNAP Action Date"
        '
        'uccSnapActionDate
        '
        Me.uccSnapActionDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccSnapActionDate.DateButtons.Add(DateButton1)
        Me.uccSnapActionDate.Location = New System.Drawing.Point(125, 45)
        Me.uccSnapActionDate.Format = "MM/dd/yyyy"
        Me.uccSnapActionDate.Name = "uccSnapActionDate"
        Me.uccSnapActionDate.NonAutoSizeHeight = 24
        Me.uccSnapActionDate.NullDateLabel = ""
        Me.uccSnapActionDate.Size = New System.Drawing.Size(92, 21)
        Me.uccSnapActionDate.TabIndex = 2
        Me.uccSnapActionDate.Tag = "ActionDate"
        Me.uccSnapActionDate.Value = New Date(2010, 11, 17, 0, 0, 0, 0)
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(DateButton2)
        Me.uccEffectiveDate.Location = New System.Drawing.Point(124, 77)
        Me.uccEffectiveDate.Format = "MM/dd/yyyy"
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 24
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(93, 21)
        Me.uccEffectiveDate.TabIndex = 3
        Me.uccEffectiveDate.Tag = "EffectiveDate"
        Me.uccEffectiveDate.Value = CType(resources.GetObject("uccEffectiveDate.Value"), Object)
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.AutoSize = True
        Me.lblEffectiveDate.Location = New System.Drawing.Point(33, 81)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(75, 13)
        Me.lblEffectiveDate.TabIndex = 4
        Me.lblEffectiveDate.Text = "Effective Date"
        '
        'uccEndDate
        '
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(dateButton3)
        Me.uccEndDate.Location = New System.Drawing.Point(124, 108)
        Me.uccEndDate.Format = "MM/dd/yyyy"
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 24
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(93, 21)
        Me.uccEndDate.TabIndex = 5
        Me.uccEndDate.Tag = "EffectiveEndDate"
        Me.uccEndDate.Value = CType(resources.GetObject("uccEndDate.Value"), Object)
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(56, 112)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(52, 13)
        Me.lblEndDate.TabIndex = 8
        Me.lblEndDate.Text = "End Date"
        '
        'lblAmountCollected
        '
        Me.lblAmountCollected.AutoSize = True
        Me.lblAmountCollected.Location = New System.Drawing.Point(18, 146)
        Me.lblAmountCollected.Name = "lblAmountCollected"
        Me.lblAmountCollected.Size = New System.Drawing.Size(90, 13)
        Me.lblAmountCollected.TabIndex = 10
        Me.lblAmountCollected.Text = "Amount Collected"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(340, 345)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(253, 345)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'GrpNote
        '
        Me.GrpNote.Controls.Add(Me.txtNote)
        Me.GrpNote.Location = New System.Drawing.Point(21, 173)
        Me.GrpNote.Name = "GrpNote"
        Me.GrpNote.Size = New System.Drawing.Size(393, 158)
        Me.GrpNote.TabIndex = 7
        Me.GrpNote.TabStop = False
        Me.GrpNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.Location = New System.Drawing.Point(14, 21)
        Me.txtNote.MaxLength = 4000
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(364, 121)
        Me.txtNote.TabIndex = 1
        Me.txtNote.Tag = "Note"
        '
        'uccAmountCollected
        '
        Me.uccAmountCollected.Location = New System.Drawing.Point(124, 142)
        Me.uccAmountCollected.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.uccAmountCollected.MaskInput = "{currency:5.2}"
        Me.uccAmountCollected.MaxValue = 99999.99
        Me.uccAmountCollected.MinValue = 0
        Me.uccAmountCollected.Name = "uccAmountCollected"
        Me.uccAmountCollected.Nullable = True
        Me.uccAmountCollected.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.uccAmountCollected.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uccAmountCollected.Size = New System.Drawing.Size(93, 21)
        Me.uccAmountCollected.TabIndex = 6
        Me.uccAmountCollected.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.uccAmountCollected.Tag = "AmountCollected"
        Me.uccAmountCollected.Value = Nothing
        '
        'chkIsPermanentDisqualification
        '
        Me.chkIsPermanentDisqualification.AutoSize = True
        Me.chkIsPermanentDisqualification.Location = New System.Drawing.Point(4, 4)
        Me.chkIsPermanentDisqualification.Name = "chkIsPermanentDisqualification"
        Me.chkIsPermanentDisqualification.Size = New System.Drawing.Size(15, 14)
        Me.chkIsPermanentDisqualification.TabIndex = 1
        Me.chkIsPermanentDisqualification.Tag = "IsPermanentDisqualification"
        Me.chkIsPermanentDisqualification.UseVisualStyleBackColor = True
        '
        'pnlIsPermanentDisqualification
        '
        Me.pnlIsPermanentDisqualification.Controls.Add(Me.lblIsPermanentDisqualification)
        Me.pnlIsPermanentDisqualification.Controls.Add(Me.chkIsPermanentDisqualification)
        Me.pnlIsPermanentDisqualification.Location = New System.Drawing.Point(226, 77)
        Me.pnlIsPermanentDisqualification.Name = "pnlIsPermanentDisqualification"
        Me.pnlIsPermanentDisqualification.Size = New System.Drawing.Size(188, 20)
        Me.pnlIsPermanentDisqualification.TabIndex = 4
        Me.pnlIsPermanentDisqualification.Tag = "IsPermanentDisqualification"
        '
        'lblIsPermanentDisqualification
        '
        Me.lblIsPermanentDisqualification.AutoSize = True
        Me.lblIsPermanentDisqualification.Location = New System.Drawing.Point(21, 3)
        Me.lblIsPermanentDisqualification.Name = "lblIsPermanentDisqualification"
        Me.lblIsPermanentDisqualification.Size = New System.Drawing.Size(164, 13)
        Me.lblIsPermanentDisqualification.TabIndex = 11
        Me.lblIsPermanentDisqualification.Text = "Permanent SNAP Disqualification"
        '
        'frmSnap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 383)
        Me.Controls.Add(Me.pnlIsPermanentDisqualification)
        Me.Controls.Add(Me.uccAmountCollected)
        Me.Controls.Add(Me.GrpNote)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblAmountCollected)
        Me.Controls.Add(Me.uccEndDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.uccEffectiveDate)
        Me.Controls.Add(Me.lblEffectiveDate)
        Me.Controls.Add(Me.uccSnapActionDate)
        Me.Controls.Add(Me.lblSnapActionDate)
        Me.Controls.Add(Me.cboActivity)
        Me.Controls.Add(Me.lblActivity)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSnap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snap Action"
        CType(Me.uccSnapActionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpNote.ResumeLayout(False)
        Me.GrpNote.PerformLayout()
        CType(Me.uccAmountCollected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIsPermanentDisqualification.ResumeLayout(False)
        Me.pnlIsPermanentDisqualification.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblActivity As System.Windows.Forms.Label
    Friend WithEvents cboActivity As System.Windows.Forms.ComboBox
    Friend WithEvents lblSnapActionDate As System.Windows.Forms.Label
    Protected WithEvents uccSnapActionDate As WIC.Windows.Common.CalendarControl
    Protected WithEvents uccEffectiveDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblEffectiveDate As System.Windows.Forms.Label
    Protected WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblAmountCollected As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GrpNote As System.Windows.Forms.GroupBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents uccAmountCollected As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents chkIsPermanentDisqualification As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIsPermanentDisqualification As System.Windows.Forms.Panel
    Friend WithEvents lblIsPermanentDisqualification As System.Windows.Forms.Label
End Class
