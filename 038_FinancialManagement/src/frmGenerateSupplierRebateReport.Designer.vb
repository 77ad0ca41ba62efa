<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateSupplierRebateReport
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMonthOf As System.Windows.Forms.Label
    Friend WithEvents lblSupplier As System.Windows.Forms.Label
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboMonthOf As System.Windows.Forms.ComboBox
    Friend WithEvents grpReportDestination As System.Windows.Forms.GroupBox
    Public WithEvents rdoSaveAsPDF As System.Windows.Forms.RadioButton
    Public WithEvents rdoSendToPrinter As System.Windows.Forms.RadioButton
    Public WithEvents rdoDisplayOnScreen As System.Windows.Forms.RadioButton
    Public WithEvents rdoExportasExcel As System.Windows.Forms.RadioButton
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Public WithEvents radEbt As System.Windows.Forms.RadioButton
    Public WithEvents radChecksAndEbt As System.Windows.Forms.RadioButton
    Public WithEvents radChecks As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerateSupplierRebateReport))
        Me.lblMonthOf = New System.Windows.Forms.Label
        Me.cboMonthOf = New System.Windows.Forms.ComboBox
        Me.lblSupplier = New System.Windows.Forms.Label
        Me.cboSupplier = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpReportDestination = New System.Windows.Forms.GroupBox
        Me.rdoExportasExcel = New System.Windows.Forms.RadioButton
        Me.rdoSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.rdoSendToPrinter = New System.Windows.Forms.RadioButton
        Me.rdoDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.grpOptions = New System.Windows.Forms.GroupBox
        Me.radChecks = New System.Windows.Forms.RadioButton
        Me.radChecksAndEbt = New System.Windows.Forms.RadioButton
        Me.radEbt = New System.Windows.Forms.RadioButton
        Me.grpReportDestination.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMonthOf
        '
        Me.lblMonthOf.Location = New System.Drawing.Point(16, 18)
        Me.lblMonthOf.Name = "lblMonthOf"
        Me.lblMonthOf.Size = New System.Drawing.Size(54, 16)
        Me.lblMonthOf.TabIndex = 0
        Me.lblMonthOf.Text = "Month of "
        '
        'cboMonthOf
        '
        Me.cboMonthOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthOf.Location = New System.Drawing.Point(70, 16)
        Me.cboMonthOf.Name = "cboMonthOf"
        Me.cboMonthOf.Size = New System.Drawing.Size(200, 21)
        Me.cboMonthOf.TabIndex = 1
        Me.cboMonthOf.Tag = "Month of"
        '
        'lblSupplier
        '
        Me.lblSupplier.Location = New System.Drawing.Point(16, 42)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(54, 16)
        Me.lblSupplier.TabIndex = 2
        Me.lblSupplier.Text = "Supplier"
        '
        'cboSupplier
        '
        Me.cboSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupplier.Location = New System.Drawing.Point(70, 40)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(336, 21)
        Me.cboSupplier.TabIndex = 3
        Me.cboSupplier.Tag = "Rebate Supplier"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(246, 228)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(326, 228)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.rdoExportasExcel)
        Me.grpReportDestination.Controls.Add(Me.rdoSaveAsPDF)
        Me.grpReportDestination.Controls.Add(Me.rdoSendToPrinter)
        Me.grpReportDestination.Controls.Add(Me.rdoDisplayOnScreen)
        Me.grpReportDestination.Location = New System.Drawing.Point(12, 145)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(394, 77)
        Me.grpReportDestination.TabIndex = 7
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'rdoExportasExcel
        '
        Me.rdoExportasExcel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoExportasExcel.Location = New System.Drawing.Point(17, 49)
        Me.rdoExportasExcel.Name = "rdoExportasExcel"
        Me.rdoExportasExcel.Size = New System.Drawing.Size(176, 24)
        Me.rdoExportasExcel.TabIndex = 6
        Me.rdoExportasExcel.Text = "Save as Spreadsheet"
        '
        'rdoSaveAsPDF
        '
        Me.rdoSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSaveAsPDF.Location = New System.Drawing.Point(265, 19)
        Me.rdoSaveAsPDF.Name = "rdoSaveAsPDF"
        Me.rdoSaveAsPDF.Size = New System.Drawing.Size(96, 24)
        Me.rdoSaveAsPDF.TabIndex = 5
        Me.rdoSaveAsPDF.Text = "Save as PDF"
        '
        'rdoSendToPrinter
        '
        Me.rdoSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSendToPrinter.Location = New System.Drawing.Point(145, 19)
        Me.rdoSendToPrinter.Name = "rdoSendToPrinter"
        Me.rdoSendToPrinter.Size = New System.Drawing.Size(120, 24)
        Me.rdoSendToPrinter.TabIndex = 4
        Me.rdoSendToPrinter.Text = "Send to Printer"
        '
        'rdoDisplayOnScreen
        '
        Me.rdoDisplayOnScreen.Checked = True
        Me.rdoDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoDisplayOnScreen.Location = New System.Drawing.Point(17, 19)
        Me.rdoDisplayOnScreen.Name = "rdoDisplayOnScreen"
        Me.rdoDisplayOnScreen.Size = New System.Drawing.Size(120, 24)
        Me.rdoDisplayOnScreen.TabIndex = 3
        Me.rdoDisplayOnScreen.TabStop = True
        Me.rdoDisplayOnScreen.Text = "Display on Screen"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.radEbt)
        Me.grpOptions.Controls.Add(Me.radChecksAndEbt)
        Me.grpOptions.Controls.Add(Me.radChecks)
        Me.grpOptions.Location = New System.Drawing.Point(12, 69)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(393, 64)
        Me.grpOptions.TabIndex = 8
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Report Options"
        '
        'radChecks
        '
        Me.radChecks.Checked = True
        Me.radChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radChecks.Location = New System.Drawing.Point(136, 25)
        Me.radChecks.Name = "radChecks"
        Me.radChecks.Size = New System.Drawing.Size(120, 24)
        Me.radChecks.TabIndex = 4
        Me.radChecks.TabStop = True
        Me.radChecks.Text = "Checks Only"
        '
        'radChecksAndEbt
        '
        Me.radChecksAndEbt.Checked = True
        Me.radChecksAndEbt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radChecksAndEbt.Location = New System.Drawing.Point(17, 25)
        Me.radChecksAndEbt.Name = "radChecksAndEbt"
        Me.radChecksAndEbt.Size = New System.Drawing.Size(120, 24)
        Me.radChecksAndEbt.TabIndex = 5
        Me.radChecksAndEbt.TabStop = True
        Me.radChecksAndEbt.Text = "Checks and EBT"
        '
        'radEbt
        '
        Me.radEbt.Checked = True
        Me.radEbt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radEbt.Location = New System.Drawing.Point(262, 25)
        Me.radEbt.Name = "radEbt"
        Me.radEbt.Size = New System.Drawing.Size(120, 24)
        Me.radEbt.TabIndex = 6
        Me.radEbt.TabStop = True
        Me.radEbt.Text = "EBT Only"
        '
        'frmGenerateSupplierRebateReport
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(414, 259)
        Me.Controls.Add(Me.grpOptions)
        Me.Controls.Add(Me.grpReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboSupplier)
        Me.Controls.Add(Me.lblSupplier)
        Me.Controls.Add(Me.cboMonthOf)
        Me.Controls.Add(Me.lblMonthOf)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_Supplier_Rebate_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateSupplierRebateReport"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Supplier Rebate Report"
        Me.grpReportDestination.ResumeLayout(False)
        Me.grpOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
