<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPeerGroupPricing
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
        Me.components = New System.ComponentModel.Container
        Me.CtlReportDestinationWithExcel1 = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstPeerGroups = New System.Windows.Forms.ListBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.CtlReportDestinationWithExcel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlReportDestinationWithExcel1
        '
        Me.CtlReportDestinationWithExcel1.Controls.Add(Me.grpReportDestination)
        Me.CtlReportDestinationWithExcel1.grpReportDestination = Me.grpReportDestination
        Me.CtlReportDestinationWithExcel1.Location = New System.Drawing.Point(23, 220)
        Me.CtlReportDestinationWithExcel1.Name = "CtlReportDestinationWithExcel1"
        Me.CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.MSExcel
        Me.CtlReportDestinationWithExcel1.Size = New System.Drawing.Size(403, 98)
        Me.CtlReportDestinationWithExcel1.TabIndex = 2
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(403, 98)
        Me.grpReportDestination.TabIndex = 4
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Tag = "ReportDestination"
        Me.grpReportDestination.Text = "Report Destination"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstPeerGroups)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(23, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(403, 194)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Peer Group(s)"
        '
        'lstPeerGroups
        '
        Me.lstPeerGroups.FormattingEnabled = True
        Me.lstPeerGroups.Location = New System.Drawing.Point(19, 27)
        Me.lstPeerGroups.Name = "lstPeerGroups"
        Me.lstPeerGroups.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstPeerGroups.Size = New System.Drawing.Size(366, 147)
        Me.lstPeerGroups.TabIndex = 1
        Me.lstPeerGroups.Tag = "PeerGroupIDs"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(351, 334)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(263, 334)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'frmPeerGroupPricing
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(447, 374)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CtlReportDestinationWithExcel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroupPricing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPeerGroupPricing"
        Me.CtlReportDestinationWithExcel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtlReportDestinationWithExcel1 As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstPeerGroups As System.Windows.Forms.ListBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
