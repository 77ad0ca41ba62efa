<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodPrescriptionItemSpecRX
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents lblInfoMsg1 As System.Windows.Forms.Label
	Friend WithEvents lblInstructionMsg As System.Windows.Forms.Label
	Friend WithEvents lblSpecialEndDate As System.Windows.Forms.Label
	Friend WithEvents lblSpecialStartDate As System.Windows.Forms.Label
  Friend WithEvents lblReason As System.Windows.Forms.Label
  Friend WithEvents chkVerbal As System.Windows.Forms.CheckBox
  Friend WithEvents lstReason As System.Windows.Forms.ListBox
  Friend WithEvents lblPhysiciansName As System.Windows.Forms.Label
  Friend WithEvents txtPhysiciansName As System.Windows.Forms.TextBox

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
    Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
    Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
    Me.lblInfoMsg1 = New System.Windows.Forms.Label
    Me.lblInstructionMsg = New System.Windows.Forms.Label
    Me.lblSpecialEndDate = New System.Windows.Forms.Label
    Me.lblSpecialStartDate = New System.Windows.Forms.Label
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnOK = New System.Windows.Forms.Button
    Me.lblReason = New System.Windows.Forms.Label
    Me.chkVerbal = New System.Windows.Forms.CheckBox
    Me.lblPhysiciansName = New System.Windows.Forms.Label
    Me.txtPhysiciansName = New System.Windows.Forms.TextBox
    Me.lstReason = New System.Windows.Forms.ListBox
    Me.uccEndDate = New WIC.Windows.Common.CalendarControl
    Me.uccStartDate = New WIC.Windows.Common.CalendarControl
    CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblInfoMsg1
    '
    Me.lblInfoMsg1.Location = New System.Drawing.Point(8, 0)
    Me.lblInfoMsg1.Name = "lblInfoMsg1"
    Me.lblInfoMsg1.Size = New System.Drawing.Size(372, 34)
    Me.lblInfoMsg1.TabIndex = 7
    Me.lblInfoMsg1.Text = "This item requires a special prescription."
    Me.lblInfoMsg1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblInstructionMsg
    '
    Me.lblInstructionMsg.Location = New System.Drawing.Point(8, 28)
    Me.lblInstructionMsg.Name = "lblInstructionMsg"
    Me.lblInstructionMsg.Size = New System.Drawing.Size(292, 23)
    Me.lblInstructionMsg.TabIndex = 1
    Me.lblInstructionMsg.Text = "Specify the start and end date of the special prescription."
    Me.lblInstructionMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblSpecialEndDate
    '
    Me.lblSpecialEndDate.Location = New System.Drawing.Point(204, 60)
    Me.lblSpecialEndDate.Name = "lblSpecialEndDate"
    Me.lblSpecialEndDate.Size = New System.Drawing.Size(56, 23)
    Me.lblSpecialEndDate.TabIndex = 9
    Me.lblSpecialEndDate.Text = "End Date"
    Me.lblSpecialEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblSpecialStartDate
    '
    Me.lblSpecialStartDate.Location = New System.Drawing.Point(60, 60)
    Me.lblSpecialStartDate.Name = "lblSpecialStartDate"
    Me.lblSpecialStartDate.Size = New System.Drawing.Size(56, 23)
    Me.lblSpecialStartDate.TabIndex = 8
    Me.lblSpecialStartDate.Text = "Start Date"
    Me.lblSpecialStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Location = New System.Drawing.Point(296, 204)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 6
    Me.btnCancel.Text = "Cancel"
    '
    'btnOK
    '
    Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnOK.Location = New System.Drawing.Point(216, 204)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 6
    Me.btnOK.Text = "OK"
    '
    'lblReason
    '
    Me.lblReason.Location = New System.Drawing.Point(37, 84)
    Me.lblReason.Name = "lblReason"
    Me.lblReason.Size = New System.Drawing.Size(79, 23)
    Me.lblReason.TabIndex = 10
    Me.lblReason.Text = "Reason(s)"
    Me.lblReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'chkVerbal
    '
    Me.chkVerbal.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.chkVerbal.Location = New System.Drawing.Point(120, 168)
    Me.chkVerbal.Name = "chkVerbal"
    Me.chkVerbal.Size = New System.Drawing.Size(104, 24)
    Me.chkVerbal.TabIndex = 5
    Me.chkVerbal.Tag = "Verbal"
    Me.chkVerbal.Text = "Verbal"
    '
    'lblPhysiciansName
    '
    Me.lblPhysiciansName.Location = New System.Drawing.Point(12, 144)
    Me.lblPhysiciansName.Name = "lblPhysiciansName"
    Me.lblPhysiciansName.Size = New System.Drawing.Size(104, 23)
    Me.lblPhysiciansName.TabIndex = 11
    Me.lblPhysiciansName.Text = "Physician's Name"
    Me.lblPhysiciansName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtPhysiciansName
    '
    Me.txtPhysiciansName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtPhysiciansName.Location = New System.Drawing.Point(120, 144)
    Me.txtPhysiciansName.MaxLength = 50
    Me.txtPhysiciansName.Name = "txtPhysiciansName"
    Me.txtPhysiciansName.Size = New System.Drawing.Size(224, 20)
    Me.txtPhysiciansName.TabIndex = 4
    Me.txtPhysiciansName.Tag = "PhysiciansName"
    '
    'lstReason
    '
    Me.lstReason.Location = New System.Drawing.Point(120, 84)
    Me.lstReason.Name = "lstReason"
    Me.lstReason.ScrollAlwaysVisible = True
    Me.lstReason.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lstReason.Size = New System.Drawing.Size(228, 56)
    Me.lstReason.TabIndex = 3
    Me.lstReason.Tag = "Reason"
    '
    'uccEndDate
    '
    Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
    Me.uccEndDate.DateButtons.Add(DateButton1)
    Me.uccEndDate.ForeColor = System.Drawing.SystemColors.WindowText
    Me.uccEndDate.Location = New System.Drawing.Point(264, 60)
    Me.uccEndDate.MonthScrollChange = 1
    Me.uccEndDate.Name = "uccEndDate"
    Me.uccEndDate.NonAutoSizeHeight = 21
    Me.uccEndDate.NullDateLabel = ""
    Me.uccEndDate.Size = New System.Drawing.Size(84, 21)
    Me.uccEndDate.TabIndex = 2
    Me.uccEndDate.Tag = "EndDate"
    Me.uccEndDate.Value = ""
    Me.uccEndDate.YearScrollChange = 1
    '
    'uccStartDate
    '
    Me.uccStartDate.BackColor = System.Drawing.SystemColors.Window
    Me.uccStartDate.DateButtons.Add(DateButton2)
    Me.uccStartDate.ForeColor = System.Drawing.SystemColors.WindowText
    Me.uccStartDate.Location = New System.Drawing.Point(120, 60)
    Me.uccStartDate.Name = "uccStartDate"
    Me.uccStartDate.NonAutoSizeHeight = 21
    Me.uccStartDate.Size = New System.Drawing.Size(84, 21)
    Me.uccStartDate.TabIndex = 1
    Me.uccStartDate.Tag = "StartDate"
    '
    'frmFoodPrescriptionItemSpecRX
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(382, 235)
    Me.Controls.Add(Me.uccStartDate)
    Me.Controls.Add(Me.uccEndDate)
    Me.Controls.Add(Me.lstReason)
    Me.Controls.Add(Me.txtPhysiciansName)
    Me.Controls.Add(Me.lblPhysiciansName)
    Me.Controls.Add(Me.chkVerbal)
    Me.Controls.Add(Me.lblReason)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.lblSpecialEndDate)
    Me.Controls.Add(Me.lblSpecialStartDate)
    Me.Controls.Add(Me.lblInstructionMsg)
    Me.Controls.Add(Me.lblInfoMsg1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmFoodPrescriptionItemSpecRX"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Special Prescription Item"
    CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uccStartDate, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
  Friend WithEvents uccStartDate As WIC.Windows.Common.CalendarControl

End Class
