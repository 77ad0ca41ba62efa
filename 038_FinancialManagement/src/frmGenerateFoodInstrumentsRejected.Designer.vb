Partial Class frmGenerateFoodInstrumentsRejected
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblMonthOf As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboMonthOf As System.Windows.Forms.ComboBox
    Friend WithEvents ctlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateFoodInstrumentsRejected))
        Me.ctlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.lblMonthOf = New System.Windows.Forms.Label
        Me.cboMonthOf = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'ctlReportDestination
        '
        Me.ctlReportDestination.DockPadding.All = 8
        Me.ctlReportDestination.Location = New System.Drawing.Point(9, 44)
        Me.ctlReportDestination.Name = "ctlReportDestination"
        Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Screen
        Me.ctlReportDestination.Size = New System.Drawing.Size(404, 84)
        Me.ctlReportDestination.TabIndex = 2
        '
        'lblMonthOf
        '
        Me.lblMonthOf.Location = New System.Drawing.Point(40, 18)
        Me.lblMonthOf.Name = "lblMonthOf"
        Me.lblMonthOf.Size = New System.Drawing.Size(48, 16)
        Me.lblMonthOf.TabIndex = 0
        Me.lblMonthOf.Text = "Month of "
        '
        'cboMonthOf
        '
        Me.cboMonthOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthOf.Location = New System.Drawing.Point(96, 16)
        Me.cboMonthOf.Name = "cboMonthOf"
        Me.cboMonthOf.Size = New System.Drawing.Size(108, 21)
        Me.cboMonthOf.TabIndex = 1
        Me.cboMonthOf.Tag = "Month of"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(248, 137)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(332, 137)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmGenerateFoodInstrumentsRejected
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(422, 168)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboMonthOf)
        Me.Controls.Add(Me.lblMonthOf)
        Me.Controls.Add(Me.ctlReportDestination)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_Food_Instruments_Rejected_for_Payment_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateFoodInstrumentsRejected"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Food Instruments Rejected for Payment"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
