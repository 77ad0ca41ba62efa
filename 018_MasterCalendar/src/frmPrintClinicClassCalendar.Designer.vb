Partial Class frmPrintClinicClassCalendar
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblCopyScheduleFrom As System.Windows.Forms.Label
    Friend WithEvents grpSvcSite As System.Windows.Forms.GroupBox
    Friend WithEvents lblNumberofMonths As System.Windows.Forms.Label
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lstClinics As System.Windows.Forms.ListBox
    Friend WithEvents umeNumberOfMonths As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents nudNumberOfMonths As System.Windows.Forms.NumericUpDown
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintClinicClassCalendar))
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblNumberofMonths = New System.Windows.Forms.Label
        Me.lblCopyScheduleFrom = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.grpSvcSite = New System.Windows.Forms.GroupBox
        Me.lstClinics = New System.Windows.Forms.ListBox
        Me.umeNumberOfMonths = New WIC.Windows.Common.UltraMaskedEditControl
        Me.nudNumberOfMonths = New System.Windows.Forms.NumericUpDown
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSvcSite.SuspendLayout()
        CType(Me.nudNumberOfMonths, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(140, 248)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(224, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'lblNumberofMonths
        '
        Me.lblNumberofMonths.Location = New System.Drawing.Point(0, 52)
        Me.lblNumberofMonths.Name = "lblNumberofMonths"
        Me.lblNumberofMonths.Size = New System.Drawing.Size(136, 21)
        Me.lblNumberofMonths.TabIndex = 3
        Me.lblNumberofMonths.Text = "Number of Months to Print"
        Me.lblNumberofMonths.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCopyScheduleFrom
        '
        Me.lblCopyScheduleFrom.Location = New System.Drawing.Point(8, 16)
        Me.lblCopyScheduleFrom.Name = "lblCopyScheduleFrom"
        Me.lblCopyScheduleFrom.Size = New System.Drawing.Size(128, 20)
        Me.lblCopyScheduleFrom.TabIndex = 0
        Me.lblCopyScheduleFrom.Text = "Month to Begin Printing"
        Me.lblCopyScheduleFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(140, 16)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(104, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(252, 16)
        Me.nudYear.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(52, 20)
        Me.nudYear.TabIndex = 2
        Me.nudYear.Tag = "Year"
        Me.nudYear.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'grpSvcSite
        '
        Me.grpSvcSite.Controls.Add(Me.lstClinics)
        Me.grpSvcSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSvcSite.Location = New System.Drawing.Point(8, 84)
        Me.grpSvcSite.Name = "grpSvcSite"
        Me.grpSvcSite.Size = New System.Drawing.Size(296, 152)
        Me.grpSvcSite.TabIndex = 6
        Me.grpSvcSite.TabStop = False
        Me.grpSvcSite.Text = "Clinic(s)"
        '
        'lstClinics
        '
        Me.lstClinics.Location = New System.Drawing.Point(8, 20)
        Me.lstClinics.Name = "lstClinics"
        Me.lstClinics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstClinics.Size = New System.Drawing.Size(280, 121)
        Me.lstClinics.TabIndex = 0
        Me.lstClinics.Tag = "Clinic"
        '
        'umeNumberOfMonths
        '
        Me.umeNumberOfMonths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.umeNumberOfMonths.InputMask = "99"
        Me.umeNumberOfMonths.Location = New System.Drawing.Point(144, 52)
        Me.umeNumberOfMonths.Name = "umeNumberOfMonths"
        Me.umeNumberOfMonths.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumberOfMonths.Size = New System.Drawing.Size(36, 20)
        Me.umeNumberOfMonths.TabIndex = 4
        Me.umeNumberOfMonths.Tag = "NumberOfMonths"
        '
        'nudNumberOfMonths
        '
        Me.nudNumberOfMonths.Location = New System.Drawing.Point(180, 52)
        Me.nudNumberOfMonths.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudNumberOfMonths.Name = "nudNumberOfMonths"
        Me.nudNumberOfMonths.Size = New System.Drawing.Size(20, 20)
        Me.nudNumberOfMonths.TabIndex = 5
        Me.nudNumberOfMonths.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmPrintClinicClassCalendar
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(310, 280)
        Me.Controls.Add(Me.nudNumberOfMonths)
        Me.Controls.Add(Me.umeNumberOfMonths)
        Me.Controls.Add(Me.grpSvcSite)
        Me.Controls.Add(Me.nudYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblCopyScheduleFrom)
        Me.Controls.Add(Me.lblNumberofMonths)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Print_Clinic_Group_Class_Calendar_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintClinicClassCalendar"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Clinic Group Class Calendar"
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSvcSite.ResumeLayout(False)
        CType(Me.nudNumberOfMonths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
