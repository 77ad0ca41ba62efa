Partial Class frmSelectOwnershipStructure
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents grpOwnershipStructure As System.Windows.Forms.GroupBox
    Friend WithEvents radCommissary As System.Windows.Forms.RadioButton
    Friend WithEvents radCorporation As System.Windows.Forms.RadioButton
    Friend WithEvents radPartnership As System.Windows.Forms.RadioButton
    Friend WithEvents radSoleOwnership As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpOwnershipStructure = New System.Windows.Forms.GroupBox
        Me.radCommissary = New System.Windows.Forms.RadioButton
        Me.radCorporation = New System.Windows.Forms.RadioButton
        Me.radPartnership = New System.Windows.Forms.RadioButton
        Me.radSoleOwnership = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpOwnershipStructure.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOwnershipStructure
        '
        Me.grpOwnershipStructure.Controls.Add(Me.radCommissary)
        Me.grpOwnershipStructure.Controls.Add(Me.radCorporation)
        Me.grpOwnershipStructure.Controls.Add(Me.radPartnership)
        Me.grpOwnershipStructure.Controls.Add(Me.radSoleOwnership)
        Me.grpOwnershipStructure.Location = New System.Drawing.Point(8, 19)
        Me.grpOwnershipStructure.Name = "grpOwnershipStructure"
        Me.grpOwnershipStructure.Size = New System.Drawing.Size(280, 133)
        Me.grpOwnershipStructure.TabIndex = 0
        Me.grpOwnershipStructure.TabStop = False
        Me.grpOwnershipStructure.Text = "Ownership Structure"
        '
        'radCommissary
        '
        Me.radCommissary.Location = New System.Drawing.Point(72, 96)
        Me.radCommissary.Name = "radCommissary"
        Me.radCommissary.Size = New System.Drawing.Size(120, 24)
        Me.radCommissary.TabIndex = 4
        Me.radCommissary.Text = "Commissary"
        '
        'radCorporation
        '
        Me.radCorporation.Location = New System.Drawing.Point(72, 72)
        Me.radCorporation.Name = "radCorporation"
        Me.radCorporation.Size = New System.Drawing.Size(120, 24)
        Me.radCorporation.TabIndex = 3
        Me.radCorporation.Text = "Corporation"
        '
        'radPartnership
        '
        Me.radPartnership.Location = New System.Drawing.Point(72, 48)
        Me.radPartnership.Name = "radPartnership"
        Me.radPartnership.Size = New System.Drawing.Size(120, 24)
        Me.radPartnership.TabIndex = 2
        Me.radPartnership.Text = "Partnership"
        '
        'radSoleOwnership
        '
        Me.radSoleOwnership.Location = New System.Drawing.Point(72, 24)
        Me.radSoleOwnership.Name = "radSoleOwnership"
        Me.radSoleOwnership.Size = New System.Drawing.Size(120, 24)
        Me.radSoleOwnership.TabIndex = 1
        Me.radSoleOwnership.Text = "Sole Ownership"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(128, 168)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(208, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmSelectOwnershipStructure
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(292, 206)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpOwnershipStructure)
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Select_Type_of_Ownership_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectOwnershipStructure"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSelectOwnershipStructure"
        Me.grpOwnershipStructure.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
