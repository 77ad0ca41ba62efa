<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInitialContact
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
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtAuthRepLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblWICIDValText As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNameValText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNewContact As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uccInitialContactDate As CalendarControl
    Friend WithEvents uccAppointmentOfferedDate As CalendarControl
    Friend WithEvents txtCommentText As System.Windows.Forms.TextBox
    Friend WithEvents cboWICCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblWICCategory As System.Windows.Forms.Label
    Friend WithEvents cbMigrantInitContact As System.Windows.Forms.CheckBox
    Friend WithEvents grpParticipant As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblType = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpParticipant = New System.Windows.Forms.GroupBox
        Me.lblWICIDValText = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblNameValText = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnNewContact = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCommentText = New System.Windows.Forms.TextBox
        Me.cboWICCategory = New System.Windows.Forms.ComboBox
        Me.lblWICCategory = New System.Windows.Forms.Label
        Me.cbMigrantInitContact = New System.Windows.Forms.CheckBox
        Me.uccAppointmentOfferedDate = New CalendarControl
        Me.uccInitialContactDate = New CalendarControl
        Me.grpParticipant.SuspendLayout()
        CType(Me.uccAppointmentOfferedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccInitialContactDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(169, 97)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(33, 16)
        Me.lblType.TabIndex = 20
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(9, 97)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(36, 16)
        Me.lblDate.TabIndex = 21
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Location = New System.Drawing.Point(208, 94)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(105, 21)
        Me.cboType.TabIndex = 2
        Me.cboType.Tag = "Type"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(569, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(465, 252)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        '
        'grpParticipant
        '
        Me.grpParticipant.Controls.Add(Me.lblWICIDValText)
        Me.grpParticipant.Controls.Add(Me.Label3)
        Me.grpParticipant.Controls.Add(Me.lblNameValText)
        Me.grpParticipant.Controls.Add(Me.Label1)
        Me.grpParticipant.Location = New System.Drawing.Point(8, 2)
        Me.grpParticipant.Name = "grpParticipant"
        Me.grpParticipant.Size = New System.Drawing.Size(638, 71)
        Me.grpParticipant.TabIndex = 8
        Me.grpParticipant.TabStop = False
        Me.grpParticipant.Tag = "Participant"
        Me.grpParticipant.Text = "Participant"
        '
        'lblWICIDValText
        '
        Me.lblWICIDValText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICIDValText.Location = New System.Drawing.Point(77, 42)
        Me.lblWICIDValText.Name = "lblWICIDValText"
        Me.lblWICIDValText.Size = New System.Drawing.Size(74, 16)
        Me.lblWICIDValText.TabIndex = 25
        Me.lblWICIDValText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "State WIC ID"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNameValText
        '
        Me.lblNameValText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameValText.Location = New System.Drawing.Point(77, 16)
        Me.lblNameValText.Name = "lblNameValText"
        Me.lblNameValText.Size = New System.Drawing.Size(552, 16)
        Me.lblNameValText.TabIndex = 23
        Me.lblNameValText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(35, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNewContact
        '
        Me.btnNewContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewContact.Location = New System.Drawing.Point(12, 252)
        Me.btnNewContact.Name = "btnNewContact"
        Me.btnNewContact.Size = New System.Drawing.Size(100, 23)
        Me.btnNewContact.TabIndex = 6
        Me.btnNewContact.Text = "&New Contact"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(1, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Comments"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(341, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 23)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "First Appointment Offered Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCommentText
        '
        Me.txtCommentText.Location = New System.Drawing.Point(65, 192)
        Me.txtCommentText.MaxLength = 50
        Me.txtCommentText.Name = "txtCommentText"
        Me.txtCommentText.Size = New System.Drawing.Size(579, 20)
        Me.txtCommentText.TabIndex = 4
        '
        'cboWICCategory
        '
        Me.cboWICCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICCategory.Location = New System.Drawing.Point(208, 138)
        Me.cboWICCategory.Name = "cboWICCategory"
        Me.cboWICCategory.Size = New System.Drawing.Size(105, 21)
        Me.cboWICCategory.TabIndex = 25
        Me.cboWICCategory.Tag = "WIC Category"
        '
        'lblWICCategory
        '
        Me.lblWICCategory.Location = New System.Drawing.Point(124, 143)
        Me.lblWICCategory.Name = "lblWICCategory"
        Me.lblWICCategory.Size = New System.Drawing.Size(78, 16)
        Me.lblWICCategory.TabIndex = 26
        Me.lblWICCategory.Text = "WIC Category"
        Me.lblWICCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbMigrantInitContact
        '
        Me.cbMigrantInitContact.AutoSize = True
        Me.cbMigrantInitContact.Location = New System.Drawing.Point(344, 138)
        Me.cbMigrantInitContact.Name = "cbMigrantInitContact"
        Me.cbMigrantInitContact.Size = New System.Drawing.Size(140, 17)
        Me.cbMigrantInitContact.TabIndex = 27
        Me.cbMigrantInitContact.Text = "Migrant at Initial Contact"
        Me.cbMigrantInitContact.UseVisualStyleBackColor = True
        '
        'uccAppointmentOfferedDate
        '
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccAppointmentOfferedDate.Appearance = Appearance1
        Me.uccAppointmentOfferedDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccAppointmentOfferedDate.DateButtons.Add(DateButton1)
        Me.uccAppointmentOfferedDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccAppointmentOfferedDate.Location = New System.Drawing.Point(509, 94)
        Me.uccAppointmentOfferedDate.Name = "uccAppointmentOfferedDate"
        Me.uccAppointmentOfferedDate.NonAutoSizeHeight = 24
        Me.uccAppointmentOfferedDate.NullDateLabel = ""
        Me.uccAppointmentOfferedDate.Size = New System.Drawing.Size(105, 21)
        Me.uccAppointmentOfferedDate.TabIndex = 3
        Me.uccAppointmentOfferedDate.Tag = "InitialContactDate"
        Me.uccAppointmentOfferedDate.Value = Nothing
        '
        'uccInitialContactDate
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccInitialContactDate.Appearance = Appearance3
        Me.uccInitialContactDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccInitialContactDate.DateButtons.Add(DateButton2)
        Me.uccInitialContactDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccInitialContactDate.Location = New System.Drawing.Point(46, 94)
        Me.uccInitialContactDate.MonthScrollChange = 1
        Me.uccInitialContactDate.Name = "uccInitialContactDate"
        Me.uccInitialContactDate.NonAutoSizeHeight = 24
        Me.uccInitialContactDate.NullDateLabel = ""
        Me.uccInitialContactDate.Size = New System.Drawing.Size(88, 21)
        Me.uccInitialContactDate.TabIndex = 1
        Me.uccInitialContactDate.Tag = "InitialContactDate"
        Me.uccInitialContactDate.Value = Nothing
        Me.uccInitialContactDate.YearScrollChange = 1
        '
        'frmInitialContact
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(649, 287)
        Me.Controls.Add(Me.cbMigrantInitContact)
        Me.Controls.Add(Me.cboWICCategory)
        Me.Controls.Add(Me.lblWICCategory)
        Me.Controls.Add(Me.txtCommentText)
        Me.Controls.Add(Me.uccAppointmentOfferedDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnNewContact)
        Me.Controls.Add(Me.grpParticipant)
        Me.Controls.Add(Me.uccInitialContactDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInitialContact"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Initial Contact"
        Me.grpParticipant.ResumeLayout(False)
        CType(Me.uccAppointmentOfferedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccInitialContactDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
