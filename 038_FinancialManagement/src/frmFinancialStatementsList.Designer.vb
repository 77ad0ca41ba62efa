Partial Class frmFinancialStatementsList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpStatements As System.Windows.Forms.GroupBox
    Friend WithEvents dgStatements As WIC.Windows.Common.DataGrid
    Friend WithEvents grpStatementLines As System.Windows.Forms.GroupBox
    Friend WithEvents dgStatementLines As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grpStatements = New System.Windows.Forms.GroupBox
        Me.dgStatements = New WIC.Windows.Common.DataGrid
        Me.grpStatementLines = New System.Windows.Forms.GroupBox
        Me.dgStatementLines = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpStatements.SuspendLayout()
        Me.grpStatementLines.SuspendLayout()
        CType(Me.dgStatements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgStatementLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpStatements
        '
        Me.grpStatements.Controls.Add(Me.dgStatements)
        Me.grpStatements.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStatements.Location = New System.Drawing.Point(8, 12)
        Me.grpStatements.Name = "grpStatements"
        Me.grpStatements.Size = New System.Drawing.Size(680, 200)
        Me.grpStatements.TabIndex = 0
        Me.grpStatements.TabStop = False
        Me.grpStatements.Text = "Statements"
        '
        'dgStatements
        '
        Me.dgStatements.AllowNavigation = False
        Me.dgStatements.AllowSorting = False
        Me.dgStatements.BackgroundColor = System.Drawing.Color.White
        Me.dgStatements.CaptionVisible = False
        Me.dgStatements.DataMember = ""
        Me.dgStatements.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgStatements.Location = New System.Drawing.Point(8, 16)
        Me.dgStatements.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgStatements.Name = "dgStatements"
        Me.dgStatements.ReadOnly = True
        Me.dgStatements.RowHeadersVisible = False
        Me.dgStatements.Size = New System.Drawing.Size(664, 176)
        Me.dgStatements.TabIndex = 0
        Me.dgStatements.Tag = "Statements"
        '
        'grpStatementLines
        '
        Me.grpStatementLines.Controls.Add(Me.dgStatementLines)
        Me.grpStatementLines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStatementLines.Location = New System.Drawing.Point(8, 220)
        Me.grpStatementLines.Name = "grpStatementLines"
        Me.grpStatementLines.Size = New System.Drawing.Size(680, 240)
        Me.grpStatementLines.TabIndex = 1
        Me.grpStatementLines.TabStop = False
        Me.grpStatementLines.Text = "Statement Lines"
        '
        'dgStatementLines
        '
        Me.dgStatementLines.AllowNavigation = False
        Me.dgStatementLines.AllowSorting = False
        Me.dgStatementLines.BackgroundColor = System.Drawing.Color.White
        Me.dgStatementLines.CaptionVisible = False
        Me.dgStatementLines.DataMember = ""
        Me.dgStatementLines.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgStatementLines.Location = New System.Drawing.Point(8, 16)
        Me.dgStatementLines.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgStatementLines.Name = "dgStatementLines"
        Me.dgStatementLines.ReadOnly = True
        Me.dgStatementLines.RowHeadersVisible = False
        Me.dgStatementLines.Size = New System.Drawing.Size(664, 216)
        Me.dgStatementLines.TabIndex = 0
        Me.dgStatementLines.Tag = "StatementLines"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(613, 472)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'frmFinancialStatementsList
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(696, 504)
        Me.Controls.Add(Me.grpStatements)
        Me.Controls.Add(Me.grpStatementLines)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Financial_Statements_List_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinancialStatementsList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financial Statements List"
        Me.grpStatements.ResumeLayout(False)
        Me.grpStatementLines.ResumeLayout(False)
        CType(Me.dgStatements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgStatementLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
