Partial Class frmViewDistributionHistory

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

    Friend WithEvents lblDistributionItemValue As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalValue As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents dgDistHistory As WIC.Windows.Common.DataGrid
    Friend WithEvents lblDistributedQty As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDistributionItemValue = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTotalValue = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgDistHistory = New WIC.Windows.Common.DataGrid
        Me.lblDistributedQty = New System.Windows.Forms.Label
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        CType(Me.dgDistHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDistributionItemValue
        '
        Me.lblDistributionItemValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDistributionItemValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDistributionItemValue.Location = New System.Drawing.Point(112, 16)
        Me.lblDistributionItemValue.Name = "lblDistributionItemValue"
        Me.lblDistributionItemValue.Size = New System.Drawing.Size(456, 32)
        Me.lblDistributionItemValue.TabIndex = 7
        Me.lblDistributionItemValue.Text = "36 Ounces or Less of WIC Approved Cereal"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Distributed"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Distribution Item"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalValue
        '
        Me.lblTotalValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalValue.Location = New System.Drawing.Point(512, 296)
        Me.lblTotalValue.Name = "lblTotalValue"
        Me.lblTotalValue.Size = New System.Drawing.Size(40, 16)
        Me.lblTotalValue.TabIndex = 17
        Me.lblTotalValue.Text = "$2.59"
        Me.lblTotalValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotal.Location = New System.Drawing.Point(464, 296)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(40, 16)
        Me.lblTotal.TabIndex = 16
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(472, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        '
        'dgDistHistory
        '
        Me.dgDistHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgDistHistory.CaptionVisible = False
        Me.dgDistHistory.CausesValidation = False
        Me.dgDistHistory.DataMember = ""
        Me.dgDistHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDistHistory.Location = New System.Drawing.Point(16, 88)
        Me.dgDistHistory.Mode = WIC.Windows.Common.SelectionMode.Full
        Me.dgDistHistory.Name = "dgDistHistory"
        Me.dgDistHistory.Size = New System.Drawing.Size(560, 192)
        Me.dgDistHistory.TabIndex = 14
        Me.dgDistHistory.Tag = "DistributeFoods"
        '
        'lblDistributedQty
        '
        Me.lblDistributedQty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDistributedQty.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDistributedQty.Location = New System.Drawing.Point(112, 56)
        Me.lblDistributedQty.Name = "lblDistributedQty"
        Me.lblDistributedQty.Size = New System.Drawing.Size(456, 24)
        Me.lblDistributedQty.TabIndex = 18
        Me.lblDistributedQty.Text = "36 Ounces or Less of WIC Approved Cereal"
        '
        'frmViewDistributionHistory
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(592, 358)
        Me.Controls.Add(Me.lblDistributedQty)
        Me.Controls.Add(Me.lblTotalValue)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgDistHistory)
        Me.Controls.Add(Me.lblDistributionItemValue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.hpDirectDistribution.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewDistributionHistory"
        Me.hpDirectDistribution.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmViewDistributionHistory"
        CType(Me.dgDistHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
