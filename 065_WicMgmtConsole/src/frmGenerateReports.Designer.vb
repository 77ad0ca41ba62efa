Partial Class frmGenerateReports
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpSelectReport As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstReportSelection As System.Windows.Forms.ListView
    Friend WithEvents ColReportName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpSelectReport = New System.Windows.Forms.GroupBox
        Me.lstReportSelection = New System.Windows.Forms.ListView
        Me.ColReportName = New System.Windows.Forms.ColumnHeader
        Me.colDescription = New System.Windows.Forms.ColumnHeader
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSelectReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSelectReport
        '
        Me.grpSelectReport.Controls.Add(Me.lstReportSelection)
        Me.grpSelectReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSelectReport.Location = New System.Drawing.Point(8, 7)
        Me.grpSelectReport.Name = "grpSelectReport"
        Me.grpSelectReport.Size = New System.Drawing.Size(516, 249)
        Me.grpSelectReport.TabIndex = 1
        Me.grpSelectReport.TabStop = False
        Me.grpSelectReport.Text = "MIMETO Reports"
        '
        'lstReportSelection
        '
        Me.lstReportSelection.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lstReportSelection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColReportName, Me.colDescription})
        Me.lstReportSelection.FullRowSelect = True
        Me.lstReportSelection.Location = New System.Drawing.Point(8, 16)
        Me.lstReportSelection.Name = "lstReportSelection"
        Me.lstReportSelection.Size = New System.Drawing.Size(496, 220)
        Me.lstReportSelection.TabIndex = 3
        Me.lstReportSelection.UseCompatibleStateImageBehavior = False
        Me.lstReportSelection.View = System.Windows.Forms.View.Details
        '
        'ColReportName
        '
        Me.ColReportName.Text = "Name"
        Me.ColReportName.Width = 262
        '
        'colDescription
        '
        Me.colDescription.Text = "Description"
        Me.colDescription.Width = 300
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(452, 264)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'frmGenerateReports
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(530, 292)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpSelectReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "901800")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateReports"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = WindowTitle
        Me.grpSelectReport.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
