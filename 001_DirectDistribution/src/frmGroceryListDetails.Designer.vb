<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroceryListDetails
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

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tvViewDetails As System.Windows.Forms.TreeView
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvViewDetails = New System.Windows.Forms.TreeView
        Me.btnClose = New System.Windows.Forms.Button
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'tvViewDetails
        '
        Me.tvViewDetails.ImageIndex = -1
        Me.tvViewDetails.Location = New System.Drawing.Point(16, 16)
        Me.tvViewDetails.Name = "tvViewDetails"
        Me.tvViewDetails.SelectedImageIndex = -1
        Me.tvViewDetails.Size = New System.Drawing.Size(632, 320)
        Me.tvViewDetails.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(560, 360)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmGroceryListDetails
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(664, 398)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tvViewDetails)
        Me.hpDirectDistribution.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGroceryListDetails"
        Me.hpDirectDistribution.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmViewDetails"
        Me.ResumeLayout(False)

    End Sub

End Class
