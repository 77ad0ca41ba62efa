<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditAlert

    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEditAlert))
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAlertText
        '
        Me.txtAlertText.Name = "txtAlertText"
        '
        'radAlertTypeIndividual
        '
        Me.radAlertTypeIndividual.Name = "radAlertTypeIndividual"
        '
        'radSecurityProtected
        '
        Me.radSecurityProtected.Name = "radSecurityProtected"
        '
        'radSecurityNotProtected
        '
        Me.radSecurityNotProtected.Name = "radSecurityNotProtected"
        '
        'uccActiveDate
        '
        Me.uccActiveDate.Name = "uccActiveDate"
        Me.uccActiveDate.Size = New System.Drawing.Size(84, 21)
        '
        'radAlertTypeHousehold
        '
        Me.radAlertTypeHousehold.Name = "radAlertTypeHousehold"
        '
        'frmEditAlert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 292)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmEditAlert"
        Me.Text = "Add Alert"
        CType(Me.uccActiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
