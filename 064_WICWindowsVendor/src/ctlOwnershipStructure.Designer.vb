<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlOwnershipStructure
    Inherits AppWizUserControlBase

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
    Friend WithEvents grpOwnershipStructure As WIC.Windows.Common.GroupBox
    Friend WithEvents radSoleOwnership As System.Windows.Forms.RadioButton
    Friend WithEvents radPartnership As System.Windows.Forms.RadioButton
    Friend WithEvents radCorporation As System.Windows.Forms.RadioButton
    Friend WithEvents radCommissary As System.Windows.Forms.RadioButton
    Friend WithEvents radOther As System.Windows.Forms.RadioButton
    Friend WithEvents cboOther As System.Windows.Forms.ComboBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpOwnershipStructure = New WIC.Windows.Common.GroupBox(components)
        Me.cboOther = New System.Windows.Forms.ComboBox
        Me.radOther = New System.Windows.Forms.RadioButton
        Me.radCommissary = New System.Windows.Forms.RadioButton
        Me.radCorporation = New System.Windows.Forms.RadioButton
        Me.radPartnership = New System.Windows.Forms.RadioButton
        Me.radSoleOwnership = New System.Windows.Forms.RadioButton
        Me.grpOwnershipStructure.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOwnershipStructure
        '
        Me.grpOwnershipStructure.Controls.Add(Me.cboOther)
        Me.grpOwnershipStructure.Controls.Add(Me.radOther)
        Me.grpOwnershipStructure.Controls.Add(Me.radCommissary)
        Me.grpOwnershipStructure.Controls.Add(Me.radCorporation)
        Me.grpOwnershipStructure.Controls.Add(Me.radPartnership)
        Me.grpOwnershipStructure.Controls.Add(Me.radSoleOwnership)
        Me.grpOwnershipStructure.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOwnershipStructure.Location = New System.Drawing.Point(224, 72)
        Me.grpOwnershipStructure.Name = "grpOwnershipStructure"
        Me.grpOwnershipStructure.Size = New System.Drawing.Size(232, 160)
        Me.grpOwnershipStructure.TabIndex = 1
        Me.grpOwnershipStructure.TabStop = False
        Me.grpOwnershipStructure.Text = "Ownership Structure"
        '
        'cboOther
        '
        Me.cboOther.Enabled = False
        Me.cboOther.Location = New System.Drawing.Point(80, 120)
        Me.cboOther.MaxLength = 50
        Me.cboOther.Name = "cboOther"
        Me.cboOther.Size = New System.Drawing.Size(136, 21)
        Me.cboOther.TabIndex = 7
        Me.cboOther.Tag = "Other"
        '
        'radOther
        '
        Me.radOther.Location = New System.Drawing.Point(16, 120)
        Me.radOther.Name = "radOther"
        Me.radOther.Size = New System.Drawing.Size(56, 24)
        Me.radOther.TabIndex = 6
        Me.radOther.Text = "Other"
        '
        'radCommissary
        '
        Me.radCommissary.Location = New System.Drawing.Point(16, 96)
        Me.radCommissary.Name = "radCommissary"
        Me.radCommissary.Size = New System.Drawing.Size(192, 24)
        Me.radCommissary.TabIndex = 5
        Me.radCommissary.Text = "Commissary"
        '
        'radCorporation
        '
        Me.radCorporation.Location = New System.Drawing.Point(16, 72)
        Me.radCorporation.Name = "radCorporation"
        Me.radCorporation.Size = New System.Drawing.Size(192, 24)
        Me.radCorporation.TabIndex = 4
        Me.radCorporation.Text = "Corporation"
        '
        'radPartnership
        '
        Me.radPartnership.Location = New System.Drawing.Point(16, 48)
        Me.radPartnership.Name = "radPartnership"
        Me.radPartnership.Size = New System.Drawing.Size(192, 24)
        Me.radPartnership.TabIndex = 3
        Me.radPartnership.Text = "Partnership"
        '
        'radSoleOwnership
        '
        Me.radSoleOwnership.Location = New System.Drawing.Point(16, 24)
        Me.radSoleOwnership.Name = "radSoleOwnership"
        Me.radSoleOwnership.Size = New System.Drawing.Size(192, 24)
        Me.radSoleOwnership.TabIndex = 2
        Me.radSoleOwnership.Text = "Sole Ownership"
        '
        'ctlOwnershipStructure
        '
        Me.Controls.Add(Me.grpOwnershipStructure)
        Me.Name = "ctlOwnershipStructure"
        Me.Size = New System.Drawing.Size(736, 304)
        Me.grpOwnershipStructure.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
