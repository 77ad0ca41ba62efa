Option Explicit On 
Option Strict On

Partial Class frmLogApplicant
    Inherits Global.WIC.Windows.Vendor.frmDialogBase

#Region " Windows Form Designer generated code "

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents lblDatePostmarkedOrFaxed As System.Windows.Forms.Label
    Friend WithEvents lblDateDueVal As System.Windows.Forms.Label
    Friend WithEvents lblDateDueTxt As System.Windows.Forms.Label
    Friend WithEvents lblDateSentVal As System.Windows.Forms.Label
    Friend WithEvents lblDateSentTxt As System.Windows.Forms.Label
    Friend WithEvents uccDatePostmarkedOrFaxed As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateReceived As WIC.Windows.Common.CalendarControl
    Friend WithEvents chkAplicationCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents chkReturnedUndelivered As System.Windows.Forms.CheckBox
    Friend WithEvents cboReasonReturned As System.Windows.Forms.ComboBox
    Friend WithEvents lblReasonReturned As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ucc_uccDatePostmarkedOrFaxed_toggleButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim ucc_uccDateReceived_toggleButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLogApplicant))
        ucc_uccDateReceived_toggleButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.lblDatePostmarkedOrFaxed = New System.Windows.Forms.Label
        Me.lblDateDueVal = New System.Windows.Forms.Label
        Me.lblDateDueTxt = New System.Windows.Forms.Label
        Me.lblDateSentVal = New System.Windows.Forms.Label
        Me.lblDateSentTxt = New System.Windows.Forms.Label
        Me.cboReasonReturned = New System.Windows.Forms.ComboBox
        Me.lblReasonReturned = New System.Windows.Forms.Label
        Me.chkAplicationCompleted = New System.Windows.Forms.CheckBox
        Me.chkReturnedUndelivered = New System.Windows.Forms.CheckBox
        Me.uccDatePostmarkedOrFaxed = New WIC.Windows.Common.CalendarControl
        Me.uccDateReceived = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpNotes.SuspendLayout()
        CType(Me.uccDatePostmarkedOrFaxed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(340, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(260, 320)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNotes.Location = New System.Drawing.Point(8, 176)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(408, 132)
        Me.grpNotes.TabIndex = 6
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(4, 14)
        Me.txtNotes.MaxLength = 4000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(400, 114)
        Me.txtNotes.TabIndex = 7
        Me.txtNotes.Tag = "Notes"
        Me.txtNotes.Text = ""
        '
        'lblDateReceived
        '
        Me.lblDateReceived.Location = New System.Drawing.Point(8, 68)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(140, 23)
        Me.lblDateReceived.TabIndex = 6
        Me.lblDateReceived.Text = "Date Received"
        Me.lblDateReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDatePostmarkedOrFaxed
        '
        Me.lblDatePostmarkedOrFaxed.Location = New System.Drawing.Point(8, 40)
        Me.lblDatePostmarkedOrFaxed.Name = "lblDatePostmarkedOrFaxed"
        Me.lblDatePostmarkedOrFaxed.Size = New System.Drawing.Size(140, 23)
        Me.lblDatePostmarkedOrFaxed.TabIndex = 4
        Me.lblDatePostmarkedOrFaxed.Text = "Date Postmarked or Faxed"
        Me.lblDatePostmarkedOrFaxed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateDueVal
        '
        Me.lblDateDueVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDateDueVal.Location = New System.Drawing.Point(312, 8)
        Me.lblDateDueVal.Name = "lblDateDueVal"
        Me.lblDateDueVal.Size = New System.Drawing.Size(68, 23)
        Me.lblDateDueVal.TabIndex = 0
        Me.lblDateDueVal.Tag = "DateDue"
        Me.lblDateDueVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateDueTxt
        '
        Me.lblDateDueTxt.Location = New System.Drawing.Point(256, 8)
        Me.lblDateDueTxt.Name = "lblDateDueTxt"
        Me.lblDateDueTxt.Size = New System.Drawing.Size(52, 23)
        Me.lblDateDueTxt.TabIndex = 0
        Me.lblDateDueTxt.Text = "Date Due"
        Me.lblDateDueTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateSentVal
        '
        Me.lblDateSentVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDateSentVal.Location = New System.Drawing.Point(96, 8)
        Me.lblDateSentVal.Name = "lblDateSentVal"
        Me.lblDateSentVal.Size = New System.Drawing.Size(68, 23)
        Me.lblDateSentVal.TabIndex = 0
        Me.lblDateSentVal.Tag = "DateSent"
        Me.lblDateSentVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateSentTxt
        '
        Me.lblDateSentTxt.Location = New System.Drawing.Point(36, 8)
        Me.lblDateSentTxt.Name = "lblDateSentTxt"
        Me.lblDateSentTxt.Size = New System.Drawing.Size(56, 23)
        Me.lblDateSentTxt.TabIndex = 0
        Me.lblDateSentTxt.Text = "Date Sent"
        Me.lblDateSentTxt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReasonReturned
        '
        Me.cboReasonReturned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReasonReturned.Enabled = False
        Me.cboReasonReturned.Location = New System.Drawing.Point(152, 148)
        Me.cboReasonReturned.Name = "cboReasonReturned"
        Me.cboReasonReturned.Size = New System.Drawing.Size(260, 21)
        Me.cboReasonReturned.TabIndex = 5
        Me.cboReasonReturned.Tag = "ReasonReturned"
        '
        'lblReasonReturned
        '
        Me.lblReasonReturned.Enabled = False
        Me.lblReasonReturned.Location = New System.Drawing.Point(8, 148)
        Me.lblReasonReturned.Name = "lblReasonReturned"
        Me.lblReasonReturned.Size = New System.Drawing.Size(140, 23)
        Me.lblReasonReturned.TabIndex = 10
        Me.lblReasonReturned.Text = "Reason Returned"
        Me.lblReasonReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAplicationCompleted
        '
        Me.chkAplicationCompleted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAplicationCompleted.Location = New System.Drawing.Point(152, 96)
        Me.chkAplicationCompleted.Name = "chkAplicationCompleted"
        Me.chkAplicationCompleted.Size = New System.Drawing.Size(140, 24)
        Me.chkAplicationCompleted.TabIndex = 3
        Me.chkAplicationCompleted.Tag = "ApplicationCompleted"
        Me.chkAplicationCompleted.Text = "Application Completed"
        '
        'chkReturnedUndelivered
        '
        Me.chkReturnedUndelivered.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReturnedUndelivered.Location = New System.Drawing.Point(152, 120)
        Me.chkReturnedUndelivered.Name = "chkReturnedUndelivered"
        Me.chkReturnedUndelivered.Size = New System.Drawing.Size(140, 24)
        Me.chkReturnedUndelivered.TabIndex = 4
        Me.chkReturnedUndelivered.Tag = "ReturnedUndeliver"
        Me.chkReturnedUndelivered.Text = "Returned Undelivered"
        '
        'uccDatePostmarkedOrFaxed
        '
        ucc_uccDatePostmarkedOrFaxed_toggleButton1.Caption = "Today"
        Me.uccDatePostmarkedOrFaxed.DateButtons.Add(ucc_uccDatePostmarkedOrFaxed_toggleButton1)
        Me.uccDatePostmarkedOrFaxed.Location = New System.Drawing.Point(160, 40)
        Me.uccDatePostmarkedOrFaxed.Name = "uccDatePostmarkedOrFaxed"
        Me.uccDatePostmarkedOrFaxed.NonAutoSizeHeight = 23
        Me.uccDatePostmarkedOrFaxed.NullDateLabel = ""
        Me.uccDatePostmarkedOrFaxed.Size = New System.Drawing.Size(92, 21)
        Me.uccDatePostmarkedOrFaxed.TabIndex = 1
        Me.uccDatePostmarkedOrFaxed.Tag = "Postmarked"
        Me.uccDatePostmarkedOrFaxed.Value = resources.GetObject("uccDatePostmarkedOrFaxed.Value")
        '
        'uccDateReceived
        '
        ucc_uccDateReceived_toggleButton1.Caption = "Today"
        Me.uccDateReceived.DateButtons.Add(ucc_uccDateReceived_toggleButton1)
        Me.uccDateReceived.Location = New System.Drawing.Point(160, 68)
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.NonAutoSizeHeight = 23
        Me.uccDateReceived.NullDateLabel = ""
        Me.uccDateReceived.Size = New System.Drawing.Size(92, 21)
        Me.uccDateReceived.TabIndex = 2
        Me.uccDateReceived.Tag = "DateReceived"
        Me.uccDateReceived.Value = resources.GetObject("uccDateReceived.Value")
        '
        'frmLogApplicant
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 352)
        Me.Controls.Add(Me.uccDateReceived)
        Me.Controls.Add(Me.uccDatePostmarkedOrFaxed)
        Me.Controls.Add(Me.cboReasonReturned)
        Me.Controls.Add(Me.lblReasonReturned)
        Me.Controls.Add(Me.chkAplicationCompleted)
        Me.Controls.Add(Me.chkReturnedUndelivered)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.lblDateReceived)
        Me.Controls.Add(Me.lblDatePostmarkedOrFaxed)
        Me.Controls.Add(Me.lblDateDueVal)
        Me.Controls.Add(Me.lblDateDueTxt)
        Me.Controls.Add(Me.lblDateSentVal)
        Me.Controls.Add(Me.lblDateSentTxt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Log_Application_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogApplicant"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Log Application"
        Me.grpNotes.ResumeLayout(False)
        CType(Me.uccDatePostmarkedOrFaxed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
