Partial Public Class frmReturnItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpItemInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateIssued As System.Windows.Forms.Label
    Friend WithEvents lblDateIssuedVal As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionVal As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblIdVal As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblDateReturned As System.Windows.Forms.Label
    Friend WithEvents cboReturnReason As System.Windows.Forms.ComboBox
    Protected WithEvents uccReturnedDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents grpDamageInfo As System.Windows.Forms.GroupBox
    Friend WithEvents rtbReasonReturned As System.Windows.Forms.RichTextBox
    Friend WithEvents chkRetnItmToMfr As System.Windows.Forms.CheckBox
    Protected WithEvents uccDateRtnToMfr As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblDateRtnToMfr As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblReasonReturned As System.Windows.Forms.Label
    Friend WithEvents lblDamageDescription As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReturnItem))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpItemInformation = New System.Windows.Forms.GroupBox
        Me.lblIdVal = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.lblDescriptionVal = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblDateIssuedVal = New System.Windows.Forms.Label
        Me.lblDateIssued = New System.Windows.Forms.Label
        Me.uccReturnedDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblDateReturned = New System.Windows.Forms.Label
        Me.lblReasonReturned = New System.Windows.Forms.Label
        Me.cboReturnReason = New System.Windows.Forms.ComboBox
        Me.grpDamageInfo = New System.Windows.Forms.GroupBox
        Me.uccDateRtnToMfr = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblDateRtnToMfr = New System.Windows.Forms.Label
        Me.chkRetnItmToMfr = New System.Windows.Forms.CheckBox
        Me.rtbReasonReturned = New System.Windows.Forms.RichTextBox
        Me.lblDamageDescription = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpItemInformation.SuspendLayout()
        CType(Me.uccReturnedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDamageInfo.SuspendLayout()
        CType(Me.uccDateRtnToMfr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please confirm the following item that has been returned."
        '
        'grpItemInformation
        '
        Me.grpItemInformation.Controls.Add(Me.lblIdVal)
        Me.grpItemInformation.Controls.Add(Me.lblID)
        Me.grpItemInformation.Controls.Add(Me.lblDescriptionVal)
        Me.grpItemInformation.Controls.Add(Me.lblDescription)
        Me.grpItemInformation.Controls.Add(Me.lblDateIssuedVal)
        Me.grpItemInformation.Controls.Add(Me.lblDateIssued)
        Me.grpItemInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpItemInformation.Location = New System.Drawing.Point(16, 40)
        Me.grpItemInformation.Name = "grpItemInformation"
        Me.grpItemInformation.Size = New System.Drawing.Size(440, 128)
        Me.grpItemInformation.TabIndex = 14
        Me.grpItemInformation.TabStop = False
        Me.grpItemInformation.Text = "Item Information"
        '
        'lblIdVal
        '
        Me.lblIdVal.Location = New System.Drawing.Point(120, 88)
        Me.lblIdVal.Name = "lblIdVal"
        Me.lblIdVal.Size = New System.Drawing.Size(144, 23)
        Me.lblIdVal.TabIndex = 5
        Me.lblIdVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(8, 88)
        Me.lblID.Name = "lblID"
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescriptionVal
        '
        Me.lblDescriptionVal.Location = New System.Drawing.Point(120, 56)
        Me.lblDescriptionVal.Name = "lblDescriptionVal"
        Me.lblDescriptionVal.Size = New System.Drawing.Size(304, 23)
        Me.lblDescriptionVal.TabIndex = 3
        Me.lblDescriptionVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 56)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateIssuedVal
        '
        Me.lblDateIssuedVal.Location = New System.Drawing.Point(120, 24)
        Me.lblDateIssuedVal.Name = "lblDateIssuedVal"
        Me.lblDateIssuedVal.Size = New System.Drawing.Size(304, 23)
        Me.lblDateIssuedVal.TabIndex = 1
        Me.lblDateIssuedVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateIssued
        '
        Me.lblDateIssued.Location = New System.Drawing.Point(8, 24)
        Me.lblDateIssued.Name = "lblDateIssued"
        Me.lblDateIssued.TabIndex = 0
        Me.lblDateIssued.Text = "Date Issued"
        Me.lblDateIssued.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccReturnedDate
        '
        Me.uccReturnedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccReturnedDate.DateButtons.Add(DateButton1)
        Me.uccReturnedDate.Location = New System.Drawing.Point(120, 184)
        Me.uccReturnedDate.Name = "uccReturnedDate"
        Me.uccReturnedDate.NonAutoSizeHeight = 24
        Me.uccReturnedDate.NullDateLabel = ""
        Me.uccReturnedDate.Size = New System.Drawing.Size(88, 21)
        Me.uccReturnedDate.TabIndex = 16
        Me.uccReturnedDate.Tag = "ReturnDate"
        Me.uccReturnedDate.Value = resources.GetObject("uccReturnedDate.Value")
        '
        'lblDateReturned
        '
        Me.lblDateReturned.Location = New System.Drawing.Point(16, 184)
        Me.lblDateReturned.Name = "lblDateReturned"
        Me.lblDateReturned.Size = New System.Drawing.Size(96, 23)
        Me.lblDateReturned.TabIndex = 15
        Me.lblDateReturned.Text = "Date Returned"
        Me.lblDateReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReasonReturned
        '
        Me.lblReasonReturned.Location = New System.Drawing.Point(16, 216)
        Me.lblReasonReturned.Name = "lblReasonReturned"
        Me.lblReasonReturned.Size = New System.Drawing.Size(96, 23)
        Me.lblReasonReturned.TabIndex = 17
        Me.lblReasonReturned.Text = "Reason Returned"
        Me.lblReasonReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReturnReason
        '
        Me.cboReturnReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReturnReason.Location = New System.Drawing.Point(120, 216)
        Me.cboReturnReason.Name = "cboReturnReason"
        Me.cboReturnReason.Size = New System.Drawing.Size(336, 21)
        Me.cboReturnReason.TabIndex = 18
        Me.cboReturnReason.Tag = "ReturnReason"
        '
        'grpDamageInfo
        '
        Me.grpDamageInfo.Controls.Add(Me.uccDateRtnToMfr)
        Me.grpDamageInfo.Controls.Add(Me.lblDateRtnToMfr)
        Me.grpDamageInfo.Controls.Add(Me.chkRetnItmToMfr)
        Me.grpDamageInfo.Controls.Add(Me.rtbReasonReturned)
        Me.grpDamageInfo.Controls.Add(Me.lblDamageDescription)
        Me.grpDamageInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDamageInfo.Location = New System.Drawing.Point(16, 248)
        Me.grpDamageInfo.Name = "grpDamageInfo"
        Me.grpDamageInfo.Size = New System.Drawing.Size(440, 168)
        Me.grpDamageInfo.TabIndex = 19
        Me.grpDamageInfo.TabStop = False
        Me.grpDamageInfo.Text = "Damage Information"
        '
        'uccDateRtnToMfr
        '
        Me.uccDateRtnToMfr.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateRtnToMfr.DateButtons.Add(DateButton2)
        Me.uccDateRtnToMfr.Location = New System.Drawing.Point(344, 132)
        Me.uccDateRtnToMfr.Name = "uccDateRtnToMfr"
        Me.uccDateRtnToMfr.NonAutoSizeHeight = 24
        Me.uccDateRtnToMfr.NullDateLabel = ""
        Me.uccDateRtnToMfr.Size = New System.Drawing.Size(88, 21)
        Me.uccDateRtnToMfr.TabIndex = 18
        Me.uccDateRtnToMfr.Tag = "DateReturnedToManufacturer"
        Me.uccDateRtnToMfr.Value = resources.GetObject("uccDateRtnToMfr.Value")
        '
        'lblDateRtnToMfr
        '
        Me.lblDateRtnToMfr.Location = New System.Drawing.Point(240, 132)
        Me.lblDateRtnToMfr.Name = "lblDateRtnToMfr"
        Me.lblDateRtnToMfr.Size = New System.Drawing.Size(96, 23)
        Me.lblDateRtnToMfr.TabIndex = 17
        Me.lblDateRtnToMfr.Text = "Date Returned"
        Me.lblDateRtnToMfr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRetnItmToMfr
        '
        Me.chkRetnItmToMfr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRetnItmToMfr.Location = New System.Drawing.Point(8, 132)
        Me.chkRetnItmToMfr.Name = "chkRetnItmToMfr"
        Me.chkRetnItmToMfr.Size = New System.Drawing.Size(176, 24)
        Me.chkRetnItmToMfr.TabIndex = 5
        Me.chkRetnItmToMfr.Text = "Item returned to manufacturer"
        '
        'rtbReasonReturned
        '
        Me.rtbReasonReturned.Location = New System.Drawing.Point(8, 43)
        Me.rtbReasonReturned.Name = "rtbReasonReturned"
        Me.rtbReasonReturned.Size = New System.Drawing.Size(424, 80)
        Me.rtbReasonReturned.TabIndex = 4
        Me.rtbReasonReturned.Tag = "DamageDescription"
        Me.rtbReasonReturned.Text = ""
        '
        'lblDamageDescription
        '
        Me.lblDamageDescription.Location = New System.Drawing.Point(8, 24)
        Me.lblDamageDescription.Name = "lblDamageDescription"
        Me.lblDamageDescription.Size = New System.Drawing.Size(128, 16)
        Me.lblDamageDescription.TabIndex = 3
        Me.lblDamageDescription.Text = "Description of Damage"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(284, 424)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 20
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(380, 424)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        '
        'frmReturnItem
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(472, 462)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpDamageInfo)
        Me.Controls.Add(Me.cboReturnReason)
        Me.Controls.Add(Me.lblReasonReturned)
        Me.Controls.Add(Me.uccReturnedDate)
        Me.Controls.Add(Me.lblDateReturned)
        Me.Controls.Add(Me.grpItemInformation)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReturnItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReturnItem"
        Me.grpItemInformation.ResumeLayout(False)
        CType(Me.uccReturnedDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDamageInfo.ResumeLayout(False)
        CType(Me.uccDateRtnToMfr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
