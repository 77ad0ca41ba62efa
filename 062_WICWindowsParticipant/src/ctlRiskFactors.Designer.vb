<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlRiskFactors
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tvRiskFactors As System.Windows.Forms.TreeView
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvRiskFactors = New System.Windows.Forms.TreeView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'tvRiskFactors
        '
        Me.tvRiskFactors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvRiskFactors.ImageIndex = -1
        Me.tvRiskFactors.Location = New System.Drawing.Point(5, 5)
        Me.tvRiskFactors.Name = "tvRiskFactors"
        Me.tvRiskFactors.SelectedImageIndex = -1
        Me.tvRiskFactors.Size = New System.Drawing.Size(230, 158)
        Me.tvRiskFactors.TabIndex = 1
        '
        'ctlRiskFactors
        '
        Me.Controls.Add(Me.tvRiskFactors)
        Me.DockPadding.All = 5
        Me.Name = "ctlRiskFactors"
        Me.Size = New System.Drawing.Size(240, 168)
        Me.ResumeLayout(False)

    End Sub

End Class
