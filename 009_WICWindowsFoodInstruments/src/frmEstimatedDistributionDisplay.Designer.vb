<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEstimatedDistribution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblMonth = New System.Windows.Forms.Label
        Me.lblQty = New System.Windows.Forms.Label
        Me.pbArrow = New System.Windows.Forms.PictureBox
        Me.pnlMonths = New System.Windows.Forms.Panel
        Me.pnlBottom = New System.Windows.Forms.Panel
        CType(Me.pbArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonths.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.Location = New System.Drawing.Point(16, 8)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(533, 72)
        Me.lblDescription.TabIndex = 0
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(19, 10)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(48, 23)
        Me.lblMonth.TabIndex = 1
        Me.lblMonth.Text = "Month:"
        '
        'lblQty
        '
        Me.lblQty.Location = New System.Drawing.Point(11, 33)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(56, 23)
        Me.lblQty.TabIndex = 2
        Me.lblQty.Text = "Quantity:"
        '
        'pbArrow
        '
        Me.pbArrow.Location = New System.Drawing.Point(58, 59)
        Me.pbArrow.Name = "pbArrow"
        Me.pbArrow.Size = New System.Drawing.Size(44, 24)
        Me.pbArrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbArrow.TabIndex = 3
        Me.pbArrow.TabStop = False
        Me.pbArrow.Visible = False
        '
        'pnlMonths
        '
        Me.pnlMonths.Controls.Add(Me.pbArrow)
        Me.pnlMonths.Controls.Add(Me.lblMonth)
        Me.pnlMonths.Controls.Add(Me.lblQty)
        Me.pnlMonths.Location = New System.Drawing.Point(3, 6)
        Me.pnlMonths.Name = "pnlMonths"
        Me.pnlMonths.Size = New System.Drawing.Size(552, 86)
        Me.pnlMonths.TabIndex = 4
        '
        'pnlBottom
        '
        Me.pnlBottom.AutoScroll = True
        Me.pnlBottom.Controls.Add(Me.pnlMonths)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 83)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(556, 114)
        Me.pnlBottom.TabIndex = 5
        '
        'frmEstimatedDistribution
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(556, 197)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(572, 231)
        Me.Name = "frmMaxAllowanceExceptionDisplay"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Food Item Distribution"
        CType(Me.pbArrow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonths.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbArrow As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMonths As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
End Class
