Partial Class frmDistributeFoodItems

    Friend WithEvents lblDistributionItemValue As System.Windows.Forms.Label
    Friend WithEvents lblIssuedValue As System.Windows.Forms.Label
    Friend WithEvents lblDistributedValue As System.Windows.Forms.Label
    Friend WithEvents lblAvailableValue As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnViewDistributionHistory As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalValue As System.Windows.Forms.Label

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents dgDistributeFoods As DirectDistribution.DataGridDistributeFoods
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDistributionItemValue = New System.Windows.Forms.Label
        Me.lblIssuedValue = New System.Windows.Forms.Label
        Me.lblDistributedValue = New System.Windows.Forms.Label
        Me.lblAvailableValue = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnViewDistributionHistory = New System.Windows.Forms.Button
        Me.dgDistributeFoods = New DirectDistribution.DataGridDistributeFoods
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblTotalValue = New System.Windows.Forms.Label
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        CType(Me.dgDistributeFoods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDistributionItemValue
        '
        Me.lblDistributionItemValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDistributionItemValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDistributionItemValue.Location = New System.Drawing.Point(128, 24)
        Me.lblDistributionItemValue.Name = "lblDistributionItemValue"
        Me.lblDistributionItemValue.Size = New System.Drawing.Size(416, 16)
        Me.lblDistributionItemValue.TabIndex = 4
        Me.lblDistributionItemValue.Text = "36 Ounces or Less of WIC Approved Cereal"
        '
        'lblIssuedValue
        '
        Me.lblIssuedValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblIssuedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIssuedValue.Location = New System.Drawing.Point(128, 48)
        Me.lblIssuedValue.Name = "lblIssuedValue"
        Me.lblIssuedValue.Size = New System.Drawing.Size(32, 16)
        Me.lblIssuedValue.TabIndex = 5
        Me.lblIssuedValue.Text = "36"
        Me.lblIssuedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDistributedValue
        '
        Me.lblDistributedValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDistributedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDistributedValue.Location = New System.Drawing.Point(128, 72)
        Me.lblDistributedValue.Name = "lblDistributedValue"
        Me.lblDistributedValue.Size = New System.Drawing.Size(32, 16)
        Me.lblDistributedValue.TabIndex = 6
        Me.lblDistributedValue.Text = "12"
        Me.lblDistributedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAvailableValue
        '
        Me.lblAvailableValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAvailableValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAvailableValue.Location = New System.Drawing.Point(128, 96)
        Me.lblAvailableValue.Name = "lblAvailableValue"
        Me.lblAvailableValue.Size = New System.Drawing.Size(32, 16)
        Me.lblAvailableValue.TabIndex = 7
        Me.lblAvailableValue.Text = "24"
        Me.lblAvailableValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(64, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Available"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(32, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Distributed"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(32, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Distribution Item"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(72, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Issued"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnViewDistributionHistory
        '
        Me.btnViewDistributionHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDistributionHistory.Location = New System.Drawing.Point(40, 368)
        Me.btnViewDistributionHistory.Name = "btnViewDistributionHistory"
        Me.btnViewDistributionHistory.Size = New System.Drawing.Size(144, 23)
        Me.btnViewDistributionHistory.TabIndex = 3
        Me.btnViewDistributionHistory.Text = "&View Distribution History"
        '
        'dgDistributeFoods
        '
        Me.dgDistributeFoods.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgDistributeFoods.CaptionVisible = False
        Me.dgDistributeFoods.CausesValidation = False
        Me.dgDistributeFoods.DataMember = ""
        Me.dgDistributeFoods.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDistributeFoods.Location = New System.Drawing.Point(16, 120)
        Me.dgDistributeFoods.Mode = DirectDistribution.SelectionMode.SingleSelect
        Me.dgDistributeFoods.Name = "dgDistributeFoods"
        Me.dgDistributeFoods.Size = New System.Drawing.Size(512, 192)
        Me.dgDistributeFoods.TabIndex = 2
        Me.dgDistributeFoods.Tag = "DistributeFoods"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(344, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(440, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblTotal
        '
        Me.lblTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotal.Location = New System.Drawing.Point(416, 328)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(40, 16)
        Me.lblTotal.TabIndex = 12
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalValue
        '
        Me.lblTotalValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalValue.Location = New System.Drawing.Point(464, 328)
        Me.lblTotalValue.Name = "lblTotalValue"
        Me.lblTotalValue.Size = New System.Drawing.Size(64, 16)
        Me.lblTotalValue.TabIndex = 13
        Me.lblTotalValue.Text = "$2.59"
        Me.lblTotalValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDistributeFoodItems
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(560, 406)
        Me.Controls.Add(Me.lblTotalValue)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.dgDistributeFoods)
        Me.Controls.Add(Me.btnViewDistributionHistory)
        Me.Controls.Add(Me.lblAvailableValue)
        Me.Controls.Add(Me.lblDistributedValue)
        Me.Controls.Add(Me.lblIssuedValue)
        Me.Controls.Add(Me.lblDistributionItemValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.hpDirectDistribution.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDistributeFoodItems"
        Me.hpDirectDistribution.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = InitialWindowTitle
        CType(Me.dgDistributeFoods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
