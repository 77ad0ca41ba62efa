Partial Class frmReportDialogWithMonth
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
    Friend WithEvents lblMonthOf As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboMonthOf As System.Windows.Forms.ComboBox
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReportDialogWithMonth))
        Me.lblMonthOf = New System.Windows.Forms.Label
        Me.cboMonthOf = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblMonthOf
        '
        Me.lblMonthOf.AutoSize = True
        Me.lblMonthOf.Location = New System.Drawing.Point(8, 14)
        Me.lblMonthOf.Name = "lblMonthOf"
        Me.lblMonthOf.Size = New System.Drawing.Size(48, 16)
        Me.lblMonthOf.TabIndex = 0
        Me.lblMonthOf.Text = "Month of"
        Me.lblMonthOf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonthOf
        '
        Me.cboMonthOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthOf.Location = New System.Drawing.Point(68, 12)
        Me.cboMonthOf.Name = "cboMonthOf"
        Me.cboMonthOf.Size = New System.Drawing.Size(92, 21)
        Me.cboMonthOf.TabIndex = 0
        Me.cboMonthOf.Tag = "Month Of"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(208, 126)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(296, 126)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 48)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.GridPreview
        Me.CtlReportDestination.Size = New System.Drawing.Size(384, 68)
        Me.CtlReportDestination.TabIndex = 1
        '
        'frmReportDialogWithMonth
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 154)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboMonthOf)
        Me.Controls.Add(Me.lblMonthOf)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithMonth"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReportDialogWithMonth"
        Me.ResumeLayout(False)

    End Sub

End Class
