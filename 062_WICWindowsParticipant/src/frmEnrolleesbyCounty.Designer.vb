Imports WIC.Windows.Common
Partial Class frmEnrolleesbyCounty
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents grpCounty As WIC.Windows.Common.GroupBox
    Friend WithEvents cboSingle As System.Windows.Forms.ComboBox
    Friend WithEvents rdoSingle As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAllQuadrants As System.Windows.Forms.RadioButton
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents grpPrintFor As WIC.Windows.Common.GroupBox
    Friend WithEvents lstClinics As System.Windows.Forms.ListBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCounty = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboSingle = New System.Windows.Forms.ComboBox
        Me.rdoSingle = New System.Windows.Forms.RadioButton
        Me.rdoAllQuadrants = New System.Windows.Forms.RadioButton
        Me.lblClinic = New System.Windows.Forms.Label
        Me.grpPrintFor = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblState = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lstClinics = New System.Windows.Forms.ListBox
        Me.grpCounty.SuspendLayout()
        Me.grpPrintFor.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 383)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(320, 383)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 288)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(404, 84)
        Me.CtlReportDestination.TabIndex = 3
        '
        'HelpProvider1
        '
        '
        'grpCounty
        '
        Me.grpCounty.Controls.Add(Me.cboSingle)
        Me.grpCounty.Controls.Add(Me.rdoSingle)
        Me.grpCounty.Controls.Add(Me.rdoAllQuadrants)
        Me.grpCounty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCounty.Location = New System.Drawing.Point(8, 174)
        Me.grpCounty.Name = "grpCounty"
        Me.grpCounty.Size = New System.Drawing.Size(368, 80)
        Me.grpCounty.TabIndex = 2
        Me.grpCounty.TabStop = False
        Me.grpCounty.Text = "County"
        '
        'cboSingle
        '
        Me.cboSingle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSingle.Enabled = False
        Me.cboSingle.Location = New System.Drawing.Point(104, 48)
        Me.cboSingle.Name = "cboSingle"
        Me.cboSingle.Size = New System.Drawing.Size(248, 21)
        Me.cboSingle.TabIndex = 2
        Me.cboSingle.Tag = "County"
        '
        'rdoSingle
        '
        Me.rdoSingle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoSingle.Location = New System.Drawing.Point(12, 48)
        Me.rdoSingle.Name = "rdoSingle"
        Me.rdoSingle.Size = New System.Drawing.Size(88, 21)
        Me.rdoSingle.TabIndex = 1
        Me.rdoSingle.Text = "Single"
        '
        'rdoAllQuadrants
        '
        Me.rdoAllQuadrants.Checked = True
        Me.rdoAllQuadrants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAllQuadrants.Location = New System.Drawing.Point(12, 24)
        Me.rdoAllQuadrants.Name = "rdoAllQuadrants"
        Me.rdoAllQuadrants.Size = New System.Drawing.Size(92, 21)
        Me.rdoAllQuadrants.TabIndex = 0
        Me.rdoAllQuadrants.TabStop = True
        Me.rdoAllQuadrants.Text = "All Counties"
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(6, 16)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(49, 23)
        Me.lblClinic.TabIndex = 0
        Me.lblClinic.Text = "Clinic(s):"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPrintFor
        '
        Me.grpPrintFor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPrintFor.Controls.Add(Me.lblState)
        Me.grpPrintFor.Controls.Add(Me.lblClinic)
        Me.grpPrintFor.Controls.Add(Me.cboState)
        Me.grpPrintFor.Controls.Add(Me.grpCounty)
        Me.grpPrintFor.Controls.Add(Me.lstClinics)
        Me.grpPrintFor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPrintFor.Location = New System.Drawing.Point(8, 8)
        Me.grpPrintFor.Name = "grpPrintFor"
        Me.grpPrintFor.Size = New System.Drawing.Size(388, 270)
        Me.grpPrintFor.TabIndex = 0
        Me.grpPrintFor.TabStop = False
        Me.grpPrintFor.Text = "Print for"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(4, 145)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(49, 23)
        Me.lblState.TabIndex = 6
        Me.lblState.Text = "State:"
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(59, 147)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(121, 21)
        Me.cboState.TabIndex = 1
        Me.cboState.Tag = "State"
        '
        'lstClinics
        '
        Me.lstClinics.FormattingEnabled = True
        Me.lstClinics.Location = New System.Drawing.Point(55, 33)
        Me.lstClinics.Name = "lstClinics"
        Me.lstClinics.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstClinics.Size = New System.Drawing.Size(321, 108)
        Me.lstClinics.TabIndex = 0
        Me.lstClinics.Tag = "Clinic"
        '
        'frmEnrolleesbyCounty
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(402, 416)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.grpPrintFor)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Generate_Enrollees_by_County_Municipality_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnrolleesbyCounty"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = WindowTitle
        Me.grpCounty.ResumeLayout(False)
        Me.grpPrintFor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
