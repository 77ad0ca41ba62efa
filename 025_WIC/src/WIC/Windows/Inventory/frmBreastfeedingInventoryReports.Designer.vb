Namespace WIC.Windows.Inventory
Partial Class frmBreastfeedingInventoryReports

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
    Friend WithEvents lstReportSelection As System.Windows.Forms.ListView
    Friend WithEvents ColReportName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lstReportSelection = New System.Windows.Forms.ListView()
        Me.ColReportName = New System.Windows.Forms.ColumnHeader()
        Me.colDescription = New System.Windows.Forms.ColumnHeader()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'lstReportSelection
        '
        Me.lstReportSelection.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lstReportSelection.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColReportName, Me.colDescription})
        Me.lstReportSelection.Location = New System.Drawing.Point(4, 8)
        Me.lstReportSelection.MultiSelect = False
        Me.lstReportSelection.Name = "lstReportSelection"
        Me.lstReportSelection.Size = New System.Drawing.Size(516, 328)
        Me.lstReportSelection.TabIndex = 1
        Me.lstReportSelection.View = System.Windows.Forms.View.Details
        '
        'ColReportName
        '
        Me.ColReportName.Text = "Reports"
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
        Me.btnClose.Location = New System.Drawing.Point(440, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'frmBreastfeedingInventoryReports
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(528, 390)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstReportSelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Generate_Breastfeeding_Inventory_Reports_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBreastfeedingInventoryReports"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBreastfeedingInventoryReports"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
