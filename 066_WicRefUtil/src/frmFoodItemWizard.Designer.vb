Partial Public Class frmFoodItemWizard
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents pnlMain As System.Windows.Forms.Panel

    Private Sub InitializeComponent()
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(984, 590)
        Me.pnlMain.TabIndex = 0
        '
        'frmFoodItemWizard
        '
        Me.KeyPreview = True
        Me.ClientSize = New System.Drawing.Size(984, 602)
        Me.Controls.Add(Me.pnlMain)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(800, 540)
        Me.Name = "frmFoodItemWizard"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Food Item Wizard"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
