<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlCertificationHistory
    Inherits Wic.Windows.Participant.ctlParticipantControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.tvCertificationHistory = New System.Windows.Forms.TreeView()
        Me.btnShowDetails = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tvCertificationHistory
        '
        Me.tvCertificationHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvCertificationHistory.Location = New System.Drawing.Point(3, 3)
        Me.tvCertificationHistory.Name = "tvCertificationHistory"
        Me.tvCertificationHistory.Size = New System.Drawing.Size(749, 355)
        Me.tvCertificationHistory.TabIndex = 0
        '
        'btnShowDetails
        '
        Me.btnShowDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowDetails.Location = New System.Drawing.Point(663, 364)
        Me.btnShowDetails.Name = "btnShowDetails"
        Me.btnShowDetails.Size = New System.Drawing.Size(88, 23)
        Me.btnShowDetails.TabIndex = 1
        Me.btnShowDetails.Text = "Show Details"
        Me.btnShowDetails.UseVisualStyleBackColor = True
        '
        'ctlCertificationHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnShowDetails)
        Me.Controls.Add(Me.tvCertificationHistory)
        Me.Name = "ctlCertificationHistory"
        Me.Size = New System.Drawing.Size(761, 394)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tvCertificationHistory As System.Windows.Forms.TreeView
    Friend WithEvents btnShowDetails As System.Windows.Forms.Button

End Class
