<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMIMETOReportCriteria1
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMIMETOReportCriteria1))
        DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpReportParameters = New System.Windows.Forms.GroupBox
        Me.radAllData = New System.Windows.Forms.RadioButton
        Me.radSelectedData = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.rdoSaveAsExcel = New System.Windows.Forms.RadioButton
        Me.rdoSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.rdoSendToPrinter = New System.Windows.Forms.RadioButton
        Me.rdoDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.grpViewBySelectedData = New System.Windows.Forms.GroupBox
        Me.lbMachines = New System.Windows.Forms.ListBox
        Me.chkAllMachines = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.radGrantee = New System.Windows.Forms.RadioButton
        Me.radState = New System.Windows.Forms.RadioButton
        Me.radClinic = New System.Windows.Forms.RadioButton
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.uccFrom = New WIC.Windows.Common.CalendarControl
        Me.uccTo = New WIC.Windows.Common.CalendarControl
        Me.cboGrantee = New System.Windows.Forms.ComboBox
        Me.lblGrantee = New System.Windows.Forms.Label
        Me.grpReportParameters.SuspendLayout()
        Me.grpReportDestination.SuspendLayout()
        Me.grpViewBySelectedData.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpReportParameters
        '
        Me.grpReportParameters.Controls.Add(Me.radAllData)
        Me.grpReportParameters.Controls.Add(Me.radSelectedData)
        Me.grpReportParameters.Location = New System.Drawing.Point(11, 11)
        Me.grpReportParameters.Margin = New System.Windows.Forms.Padding(2)
        Me.grpReportParameters.Name = "grpReportParameters"
        Me.grpReportParameters.Padding = New System.Windows.Forms.Padding(2)
        Me.grpReportParameters.Size = New System.Drawing.Size(345, 50)
        Me.grpReportParameters.TabIndex = 1
        Me.grpReportParameters.TabStop = False
        Me.grpReportParameters.Text = "Report Parameters"
        '
        'radAllData
        '
        Me.radAllData.Location = New System.Drawing.Point(150, 18)
        Me.radAllData.Name = "radAllData"
        Me.radAllData.Size = New System.Drawing.Size(77, 19)
        Me.radAllData.TabIndex = 1
        Me.radAllData.Text = "All Data"
        Me.radAllData.UseVisualStyleBackColor = True
        '
        'radSelectedData
        '
        Me.radSelectedData.Checked = True
        Me.radSelectedData.Location = New System.Drawing.Point(23, 18)
        Me.radSelectedData.Name = "radSelectedData"
        Me.radSelectedData.Size = New System.Drawing.Size(99, 19)
        Me.radSelectedData.TabIndex = 0
        Me.radSelectedData.TabStop = True
        Me.radSelectedData.Text = "Selected Data "
        Me.radSelectedData.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(281, 518)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(175, 518)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsExcel)
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsPDF)
        Me.grpReportDestination.Controls.Add(Me.rdoSendToPrinter)
        Me.grpReportDestination.Controls.Add(Me.rdoDisplayOnScreen)
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(13, 448)
        Me.grpReportDestination.Margin = New System.Windows.Forms.Padding(2)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Padding = New System.Windows.Forms.Padding(2)
        Me.grpReportDestination.Size = New System.Drawing.Size(343, 61)
        Me.grpReportDestination.TabIndex = 11
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'rdoSaveAsExcel
        '
        Me.rdoSaveAsExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsExcel.Location = New System.Drawing.Point(167, 36)
        Me.rdoSaveAsExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSaveAsExcel.Name = "rdoSaveAsExcel"
        Me.rdoSaveAsExcel.Size = New System.Drawing.Size(92, 20)
        Me.rdoSaveAsExcel.TabIndex = 3
        Me.rdoSaveAsExcel.Text = "Save to Excel"
        '
        'rdoSaveAsPDF
        '
        Me.rdoSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsPDF.Location = New System.Drawing.Point(167, 17)
        Me.rdoSaveAsPDF.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSaveAsPDF.Name = "rdoSaveAsPDF"
        Me.rdoSaveAsPDF.Size = New System.Drawing.Size(92, 20)
        Me.rdoSaveAsPDF.TabIndex = 2
        Me.rdoSaveAsPDF.Text = "Save as PDF"
        '
        'rdoSendToPrinter
        '
        Me.rdoSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSendToPrinter.Location = New System.Drawing.Point(12, 35)
        Me.rdoSendToPrinter.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoSendToPrinter.Name = "rdoSendToPrinter"
        Me.rdoSendToPrinter.Size = New System.Drawing.Size(90, 20)
        Me.rdoSendToPrinter.TabIndex = 1
        Me.rdoSendToPrinter.Text = "Send to Printer"
        '
        'rdoDisplayOnScreen
        '
        Me.rdoDisplayOnScreen.Checked = True
        Me.rdoDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoDisplayOnScreen.Location = New System.Drawing.Point(12, 17)
        Me.rdoDisplayOnScreen.Margin = New System.Windows.Forms.Padding(2)
        Me.rdoDisplayOnScreen.Name = "rdoDisplayOnScreen"
        Me.rdoDisplayOnScreen.Size = New System.Drawing.Size(117, 20)
        Me.rdoDisplayOnScreen.TabIndex = 0
        Me.rdoDisplayOnScreen.TabStop = True
        Me.rdoDisplayOnScreen.Text = "Display on Screen"
        '
        'grpViewBySelectedData
        '
        Me.grpViewBySelectedData.Controls.Add(Me.lbMachines)
        Me.grpViewBySelectedData.Controls.Add(Me.chkAllMachines)
        Me.grpViewBySelectedData.Location = New System.Drawing.Point(13, 254)
        Me.grpViewBySelectedData.Margin = New System.Windows.Forms.Padding(2)
        Me.grpViewBySelectedData.Name = "grpViewBySelectedData"
        Me.grpViewBySelectedData.Padding = New System.Windows.Forms.Padding(2)
        Me.grpViewBySelectedData.Size = New System.Drawing.Size(343, 188)
        Me.grpViewBySelectedData.TabIndex = 10
        Me.grpViewBySelectedData.TabStop = False
        Me.grpViewBySelectedData.Text = "Machines"
        '
        'lbMachines
        '
        Me.lbMachines.Enabled = False
        Me.lbMachines.FormattingEnabled = True
        Me.lbMachines.Location = New System.Drawing.Point(10, 34)
        Me.lbMachines.Margin = New System.Windows.Forms.Padding(2)
        Me.lbMachines.Name = "lbMachines"
        Me.lbMachines.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbMachines.Size = New System.Drawing.Size(329, 147)
        Me.lbMachines.TabIndex = 2
        '
        'chkAllMachines
        '
        Me.chkAllMachines.AutoSize = True
        Me.chkAllMachines.Checked = True
        Me.chkAllMachines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllMachines.Location = New System.Drawing.Point(10, 16)
        Me.chkAllMachines.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAllMachines.Name = "chkAllMachines"
        Me.chkAllMachines.Size = New System.Drawing.Size(86, 17)
        Me.chkAllMachines.TabIndex = 1
        Me.chkAllMachines.Text = "All Machines"
        Me.chkAllMachines.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(186, 22)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(19, 22)
        Me.lblFrom.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(30, 13)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.radGrantee)
        Me.grpReportBy.Controls.Add(Me.radState)
        Me.grpReportBy.Controls.Add(Me.radClinic)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(13, 125)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(343, 43)
        Me.grpReportBy.TabIndex = 3
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report by"
        '
        'radGrantee
        '
        Me.radGrantee.Location = New System.Drawing.Point(137, 20)
        Me.radGrantee.Name = "radGrantee"
        Me.radGrantee.Size = New System.Drawing.Size(79, 18)
        Me.radGrantee.TabIndex = 1
        Me.radGrantee.Text = "Grantee"
        Me.radGrantee.UseVisualStyleBackColor = True
        '
        'radState
        '
        Me.radState.Checked = True
        Me.radState.Location = New System.Drawing.Point(23, 20)
        Me.radState.Name = "radState"
        Me.radState.Size = New System.Drawing.Size(52, 18)
        Me.radState.TabIndex = 0
        Me.radState.TabStop = True
        Me.radState.Text = "State"
        Me.radState.UseVisualStyleBackColor = True
        '
        'radClinic
        '
        Me.radClinic.Location = New System.Drawing.Point(276, 20)
        Me.radClinic.Name = "radClinic"
        Me.radClinic.Size = New System.Drawing.Size(52, 18)
        Me.radClinic.TabIndex = 3
        Me.radClinic.Text = "Clinic"
        Me.radClinic.UseVisualStyleBackColor = True
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(82, 197)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(274, 21)
        Me.cboAgency.TabIndex = 7
        Me.cboAgency.Tag = "Agency"
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(82, 221)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(274, 21)
        Me.cboClinic.TabIndex = 9
        Me.cboClinic.Tag = "Clinic"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(26, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 20)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Agency"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(26, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Clinic"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HelpProvider1
        '
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.Label6)
        Me.grpDateRange.Location = New System.Drawing.Point(13, 67)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(343, 52)
        Me.grpDateRange.TabIndex = 2
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton2)
        Me.uccFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccFrom.Location = New System.Drawing.Point(54, 19)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(103, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From Date"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton1)
        Me.uccTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccTo.Location = New System.Drawing.Point(210, 19)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(103, 21)
        Me.uccTo.TabIndex = 3
        Me.uccTo.Tag = "To Date"
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'cboGrantee
        '
        Me.cboGrantee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGrantee.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboGrantee.FormattingEnabled = True
        Me.cboGrantee.Location = New System.Drawing.Point(82, 174)
        Me.cboGrantee.Name = "cboGrantee"
        Me.cboGrantee.Size = New System.Drawing.Size(274, 21)
        Me.cboGrantee.TabIndex = 5
        Me.cboGrantee.Tag = "Agency"
        '
        'lblGrantee
        '
        Me.lblGrantee.Location = New System.Drawing.Point(26, 177)
        Me.lblGrantee.Name = "lblGrantee"
        Me.lblGrantee.Size = New System.Drawing.Size(48, 20)
        Me.lblGrantee.TabIndex = 4
        Me.lblGrantee.Text = "Grantee"
        Me.lblGrantee.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmMIMETOReportCriteria1
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(378, 555)
        Me.Controls.Add(Me.cboGrantee)
        Me.Controls.Add(Me.lblGrantee)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.grpReportBy)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.grpReportParameters)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.grpReportDestination)
        Me.Controls.Add(Me.grpViewBySelectedData)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMIMETOReportCriteria1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate MIMETO Checkout History Report"
        Me.grpReportParameters.ResumeLayout(False)
        Me.grpReportDestination.ResumeLayout(False)
        Me.grpViewBySelectedData.ResumeLayout(False)
        Me.grpViewBySelectedData.PerformLayout()
        Me.grpReportBy.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpReportParameters As System.Windows.Forms.GroupBox
    Friend WithEvents radSelectedData As System.Windows.Forms.RadioButton
    Friend WithEvents grpViewBySelectedData As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents radState As System.Windows.Forms.RadioButton
    Friend WithEvents radClinic As System.Windows.Forms.RadioButton
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents radAllData As System.Windows.Forms.RadioButton
    Friend WithEvents lbMachines As System.Windows.Forms.ListBox
    Friend WithEvents chkAllMachines As System.Windows.Forms.CheckBox
    Public WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Public WithEvents rdoSaveAsPDF As System.Windows.Forms.RadioButton
    Public WithEvents rdoSendToPrinter As System.Windows.Forms.RadioButton
    Public WithEvents rdoDisplayOnScreen As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Public WithEvents rdoSaveAsExcel As System.Windows.Forms.RadioButton
    Friend WithEvents radGrantee As System.Windows.Forms.RadioButton
    Friend WithEvents cboGrantee As System.Windows.Forms.ComboBox
    Friend WithEvents lblGrantee As System.Windows.Forms.Label
    Friend WithEvents uccFrom As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccTo As WIC.Windows.Common.CalendarControl
End Class
