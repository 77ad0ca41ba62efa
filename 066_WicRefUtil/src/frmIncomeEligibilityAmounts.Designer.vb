<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncomeEligibilityAmounts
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
        Me.grpIncomeEligibilityAmounts = New System.Windows.Forms.GroupBox
        Me.dgIncomeEligibilityAmounts = New WIC.Windows.Common.DataGrid
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpIncomeEligibilityAmounts.SuspendLayout()
        CType(Me.dgIncomeEligibilityAmounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpIncomeEligibilityAmounts
        '
        Me.grpIncomeEligibilityAmounts.Controls.Add(Me.dgIncomeEligibilityAmounts)
        Me.grpIncomeEligibilityAmounts.Location = New System.Drawing.Point(8, 8)
        Me.grpIncomeEligibilityAmounts.Name = "grpIncomeEligibilityAmounts"
        Me.grpIncomeEligibilityAmounts.Size = New System.Drawing.Size(490, 267)
        Me.grpIncomeEligibilityAmounts.TabIndex = 0
        Me.grpIncomeEligibilityAmounts.TabStop = False
        Me.grpIncomeEligibilityAmounts.Text = ""
        '
        'dgIncomeEligibilityAmounts
        '
        Me.dgIncomeEligibilityAmounts.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgIncomeEligibilityAmounts.CaptionVisible = False
        Me.dgIncomeEligibilityAmounts.DataMember = ""
        Me.dgIncomeEligibilityAmounts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgIncomeEligibilityAmounts.Mode = WIC.Windows.Common.SelectionMode.Normal
        Me.dgIncomeEligibilityAmounts.ReadOnly = True
        Me.dgIncomeEligibilityAmounts.Location = New System.Drawing.Point(8, 16)
        Me.dgIncomeEligibilityAmounts.Name = "dgIncomeEligibilityAmounts"
        Me.dgIncomeEligibilityAmounts.Size = New System.Drawing.Size(470, 240)
        Me.dgIncomeEligibilityAmounts.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(166, 289)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(250, 289)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 23)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(334, 289)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(418, 289)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'frmIncomeEligibilityAmounts
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(506, 320)
        Me.Controls.Add(Me.grpIncomeEligibilityAmounts)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Income_Eligibility_Amounts_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIncomeEligibilityAmounts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Income Eligibility Amounts"
        Me.grpIncomeEligibilityAmounts.ResumeLayout(False)
        Me.grpIncomeEligibilityAmounts.PerformLayout()
        CType(Me.dgIncomeEligibilityAmounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpIncomeEligibilityAmounts As System.Windows.Forms.GroupBox
    Friend WithEvents dgIncomeEligibilityAmounts As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
