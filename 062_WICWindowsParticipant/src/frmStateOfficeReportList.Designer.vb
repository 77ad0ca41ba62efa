Partial Class frmStateOfficeReportList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpSelectReport = New System.Windows.Forms.GroupBox
        Me.lstReportSelection = New System.Windows.Forms.ListView
        Me.ColReportName = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.colApplication = New System.Windows.Forms.ColumnHeader
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSelectReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSelectReport
        '
        Me.grpSelectReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSelectReport.Controls.Add(Me.lstReportSelection)
        Me.grpSelectReport.Location = New System.Drawing.Point(8, 8)
        Me.grpSelectReport.Name = "grpSelectReport"
        Me.grpSelectReport.Size = New System.Drawing.Size(776, 464)
        Me.grpSelectReport.TabIndex = 0
        Me.grpSelectReport.TabStop = False
        Me.grpSelectReport.Text = "Select Report"
        '
        'lstReportSelection
        '
        Me.lstReportSelection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColReportName, Me.colDescription, Me.colApplication})
        Me.lstReportSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstReportSelection.FullRowSelect = True
        Me.lstReportSelection.HideSelection = False
        Me.lstReportSelection.MultiSelect = False
        Me.lstReportSelection.Name = "lstReportSelection"
        Me.lstReportSelection.TabIndex = 0
        Me.lstReportSelection.UseCompatibleStateImageBehavior = False
        Me.lstReportSelection.View = System.Windows.Forms.View.Details
        '
        'ColReportName
        '
        Me.ColReportName.Text = "Report Name"
        Me.ColReportName.Width = 260
        '
        'colDescription
        '
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 380
        '
        'colApplication
        '
        Me.colApplication.Text = "Report Group"
        Me.colApplication.Width = 120
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(709, 480)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmStateOfficeReportList
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(792, 512)
        Me.Controls.Add(Me.grpSelectReport)
        Me.Controls.Add(Me.btnClose)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Name = "frmStateOfficeReportList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Reports"
        Me.grpSelectReport.ResumeLayout(True)
        Me.ResumeLayout(False)

    End Sub

End Class
