<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutreachListingDialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCounty = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblZIP = New System.Windows.Forms.Label
        Me.umeZIP = New WIC.Windows.Common.UltraMaskedEditControl
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.CtlAddressLabels = New WIC.Windows.Common.ctlAddressLabels
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(32, 23)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(40, 23)
        Me.lblCounty.TabIndex = 0
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.ItemHeight = 14
        Me.cboCounty.Location = New System.Drawing.Point(80, 24)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(320, 21)
        Me.cboCounty.TabIndex = 0
        Me.cboCounty.Tag = "County"
        '
        'lblZIP
        '
        Me.lblZIP.Location = New System.Drawing.Point(32, 56)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(40, 23)
        Me.lblZIP.TabIndex = 3
        Me.lblZIP.Text = "ZIP"
        Me.lblZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeZIP
        '
        Me.umeZIP.EditAs = CType(1, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeZIP.InputMask = "99999-9999"
        Me.umeZIP.Location = New System.Drawing.Point(80, 56)
        Me.umeZIP.Name = "umeZIP"
        Me.umeZIP.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeZIP.Size = New System.Drawing.Size(72, 20)
        Me.umeZIP.TabIndex = 1
        Me.umeZIP.Tag = "ZIP"
        Me.umeZIP.Text = "-"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(11, 88)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ViewPreviewScreen
        Me.CtlReportDestination.Size = New System.Drawing.Size(400, 80)
        Me.CtlReportDestination.TabIndex = 2
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.IsStartingLabelPosition = False
        Me.CtlAddressLabels.Location = New System.Drawing.Point(16, 176)
        Me.CtlAddressLabels.Mode = Nothing
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(400, 184)
        Me.CtlAddressLabels.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(240, 384)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(328, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmOutreachListingDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 422)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.CtlAddressLabels)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.umeZIP)
        Me.Controls.Add(Me.lblZIP)
        Me.Controls.Add(Me.cboCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutreachListingDialog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents umeZIP As WIC.Windows.Common.UltraMaskedEditControl
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Public WithEvents CtlAddressLabels As WIC.Windows.Common.ctlAddressLabels
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
