<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithDestinationInclExcel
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents pnlOKCancel As System.Windows.Forms.Panel
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlOKCancel = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlOKCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Controls.Add(Me.btnOK)
        Me.pnlOKCancel.Controls.Add(Me.btnCancel)
        Me.pnlOKCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 80)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.Size = New System.Drawing.Size(408, 48)
        Me.pnlOKCancel.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(232, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(320, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 0)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.Size = New System.Drawing.Size(408, 80)
        Me.CtlReportDestination.TabIndex = 0
        '
        'HelpProvider1
        '
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetShowHelp(Me, True)
        '
        'frmReportDialogWithDestinationInclExcel
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(408, 128)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.pnlOKCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportDialogWithDestinationInclExcel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Report"
        Me.pnlOKCancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
