Namespace Global.WIC.Windows.Vendor

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmVendorReports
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
            Me.lstReportSelection = New System.Windows.Forms.ListView
            Me.colReport = New System.Windows.Forms.ColumnHeader
            Me.colDescription = New System.Windows.Forms.ColumnHeader
            Me.btnGenerate = New System.Windows.Forms.Button
            Me.btnClose = New System.Windows.Forms.Button
            Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
            Me.SuspendLayout()
            '
            'lstReportSelection
            '
            Me.lstReportSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lstReportSelection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colReport, Me.colDescription})
            Me.lstReportSelection.FullRowSelect = True
            Me.lstReportSelection.HideSelection = False
            Me.lstReportSelection.Location = New System.Drawing.Point(12, 12)
            Me.lstReportSelection.MultiSelect = False
            Me.lstReportSelection.Name = "lstReportSelection"
            Me.lstReportSelection.Size = New System.Drawing.Size(560, 260)
            Me.lstReportSelection.TabIndex = 0
            Me.lstReportSelection.View = System.Windows.Forms.View.Details
            '
            'colReport
            '
            Me.colReport.Text = "Report"
            Me.colReport.Width = 180
            '
            'colDescription
            '
            Me.colDescription.Text = "Description"
            Me.colDescription.Width = 370
            '
            'btnGenerate
            '
            Me.btnGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnGenerate.Location = New System.Drawing.Point(416, 284)
            Me.btnGenerate.Name = "btnGenerate"
            Me.btnGenerate.Size = New System.Drawing.Size(75, 23)
            Me.btnGenerate.TabIndex = 1
            Me.btnGenerate.Text = "&Generate..."
            '
            'btnClose
            '
            Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnClose.Location = New System.Drawing.Point(497, 284)
            Me.btnClose.Name = "btnClose"
            Me.btnClose.Size = New System.Drawing.Size(75, 23)
            Me.btnClose.TabIndex = 2
            Me.btnClose.Text = "&Close"
            '
            'frmVendorReports
            '
            Me.AcceptButton = Me.btnGenerate
            Me.CancelButton = Me.btnClose
            Me.ClientSize = New System.Drawing.Size(584, 319)
            Me.Controls.Add(Me.btnClose)
            Me.Controls.Add(Me.btnGenerate)
            Me.Controls.Add(Me.lstReportSelection)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmVendorReports"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Vendor Reports"
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents lstReportSelection As System.Windows.Forms.ListView
        Friend WithEvents colReport As System.Windows.Forms.ColumnHeader
        Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
        Friend WithEvents btnGenerate As System.Windows.Forms.Button
        Friend WithEvents btnClose As System.Windows.Forms.Button
        Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    End Class

End Namespace
