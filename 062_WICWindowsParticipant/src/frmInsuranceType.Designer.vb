Partial Public Class frmInsuranceType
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpSites As WIC.Windows.Common.GroupBox
    Friend WithEvents grpCountySelection As WIC.Windows.Common.GroupBox
    Friend WithEvents rdoSingle As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAllQuadrants As System.Windows.Forms.RadioButton
    Friend WithEvents lstClinic As System.Windows.Forms.ListBox
    Friend WithEvents cboSingleCounty As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Friend WithEvents radDisplayOnScreen As System.Windows.Forms.RadioButton
    Friend WithEvents radSendToPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents radSaveAsPDF As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'it can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpSites = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstClinic = New System.Windows.Forms.ListBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpCountySelection = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboSingleCounty = New System.Windows.Forms.ComboBox
        Me.rdoSingle = New System.Windows.Forms.RadioButton
        Me.rdoAllQuadrants = New System.Windows.Forms.RadioButton
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.radDisplayOnScreen = New System.Windows.Forms.RadioButton
        Me.radSendToPrinter = New System.Windows.Forms.RadioButton
        Me.radSaveAsPDF = New System.Windows.Forms.RadioButton
        Me.grpSites.SuspendLayout()
        Me.grpCountySelection.SuspendLayout()
        Me.grpReportDestination.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSites
        '
        Me.grpSites.Controls.Add(Me.lstClinic)
        Me.grpSites.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSites.Location = New System.Drawing.Point(8, 104)
        Me.grpSites.Name = "grpSites"
        Me.grpSites.Size = New System.Drawing.Size(376, 188)
        Me.grpSites.TabIndex = 1
        Me.grpSites.TabStop = False
        Me.grpSites.Text = "Clinic(s)"
        '
        'lstClinic
        '
        Me.lstClinic.Location = New System.Drawing.Point(8, 20)
        Me.lstClinic.Name = "lstClinic"
        Me.lstClinic.Size = New System.Drawing.Size(360, 160)
        Me.lstClinic.TabIndex = 4
        Me.lstClinic.Tag = "Clinic(s)"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(228, 372)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(308, 372)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'grpCountySelection
        '
        Me.grpCountySelection.Controls.Add(Me.cboSingleCounty)
        Me.grpCountySelection.Controls.Add(Me.rdoSingle)
        Me.grpCountySelection.Controls.Add(Me.rdoAllQuadrants)
        Me.grpCountySelection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCountySelection.Location = New System.Drawing.Point(8, 12)
        Me.grpCountySelection.Name = "grpCountySelection"
        Me.grpCountySelection.Size = New System.Drawing.Size(376, 80)
        Me.grpCountySelection.TabIndex = 0
        Me.grpCountySelection.TabStop = False
        Me.grpCountySelection.Text = "County Selection"
        '
        'cboSingleCounty
        '
        Me.cboSingleCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSingleCounty.Location = New System.Drawing.Point(76, 48)
        Me.cboSingleCounty.Name = "cboSingleCounty"
        Me.cboSingleCounty.Size = New System.Drawing.Size(292, 21)
        Me.cboSingleCounty.TabIndex = 3
        Me.cboSingleCounty.Tag = "Country"
        '
        'rdoSingle
        '
        Me.rdoSingle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSingle.Location = New System.Drawing.Point(12, 48)
        Me.rdoSingle.Name = "rdoSingle"
        Me.rdoSingle.Size = New System.Drawing.Size(104, 21)
        Me.rdoSingle.TabIndex = 2
        Me.rdoSingle.Text = "Single"
        '
        'rdoAllQuadrants
        '
        Me.rdoAllQuadrants.Checked = True
        Me.rdoAllQuadrants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAllQuadrants.Location = New System.Drawing.Point(12, 24)
        Me.rdoAllQuadrants.Name = "rdoAllQuadrants"
        Me.rdoAllQuadrants.Size = New System.Drawing.Size(112, 21)
        Me.rdoAllQuadrants.TabIndex = 1
        Me.rdoAllQuadrants.TabStop = True
        Me.rdoAllQuadrants.Text = "All Counties"
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.radSaveAsPDF)
        Me.grpReportDestination.Controls.Add(Me.radSendToPrinter)
        Me.grpReportDestination.Controls.Add(Me.radDisplayOnScreen)
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(8, 300)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(376, 56)
        Me.grpReportDestination.TabIndex = 5
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        '
        'radDisplayOnScreen
        '
        Me.radDisplayOnScreen.Checked = True
        Me.radDisplayOnScreen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDisplayOnScreen.Location = New System.Drawing.Point(20, 20)
        Me.radDisplayOnScreen.Name = "radDisplayOnScreen"
        Me.radDisplayOnScreen.Size = New System.Drawing.Size(112, 24)
        Me.radDisplayOnScreen.TabIndex = 1
        Me.radDisplayOnScreen.TabStop = True
        Me.radDisplayOnScreen.Text = "Display on Screen"
        '
        'radSendToPrinter
        '
        Me.radSendToPrinter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSendToPrinter.Location = New System.Drawing.Point(148, 20)
        Me.radSendToPrinter.Name = "radSendToPrinter"
        Me.radSendToPrinter.TabIndex = 2
        Me.radSendToPrinter.Text = "Send to Printer"
        '
        'radSaveAsPDF
        '
        Me.radSaveAsPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSaveAsPDF.Location = New System.Drawing.Point(260, 20)
        Me.radSaveAsPDF.Name = "radSaveAsPDF"
        Me.radSaveAsPDF.Size = New System.Drawing.Size(92, 24)
        Me.radSaveAsPDF.TabIndex = 3
        Me.radSaveAsPDF.Text = "Save as PDF"
        '
        'frmInsuranceType
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(390, 403)
        Me.Controls.Add(Me.grpCountySelection)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpReportDestination)
        Me.Controls.Add(Me.grpSites)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Generate_Participant_Insurance_Type_Reports_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsuranceType"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Participant Insurance Type Reports"
        Me.grpSites.ResumeLayout(False)
        Me.grpCountySelection.ResumeLayout(False)
        Me.grpReportDestination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
