Partial Class ctlReferralProgramsView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents tvReferrals As ProgramsTreeView
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvReferrals = New ProgramsTreeView()
        Me.SuspendLayout()
        '
        'tvReferrals
        '
        Me.tvReferrals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tvReferrals.HideSelection = False
        Me.tvReferrals.Location = New System.Drawing.Point(3, 4)
        Me.tvReferrals.Name = "tvReferrals"
        Me.tvReferrals.SelectedNode = Nothing
        Me.tvReferrals.ShowOrganizations = False
        Me.tvReferrals.Size = New System.Drawing.Size(354, 417)
        Me.tvReferrals.Sorted = True
        Me.tvReferrals.TabIndex = 0
        '
        'ctlReferralProgramsView
        '
        Me.Controls.Add(Me.tvReferrals)
        Me.Name = "ctlReferralProgramsView"
        Me.Size = New System.Drawing.Size(360, 424)
        Me.ResumeLayout(False)

    End Sub

End Class
