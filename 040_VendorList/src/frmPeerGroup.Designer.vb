Imports System.Windows.Forms
Partial Class frmPeerGroup
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

	''' <summary>
	''' Required by the Windows Form Designer
	''' </summary>
	''' <remarks></remarks>
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents txtDescription As System.Windows.Forms.TextBox
	Friend WithEvents lblPercentOver As System.Windows.Forms.Label
	Friend WithEvents lblBillingPercent As System.Windows.Forms.Label
	Friend WithEvents txtPercentOver As System.Windows.Forms.TextBox
	Friend WithEvents txtBillingPercent As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblPeerGroupIDText As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroupIDValue As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ckOver50 As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblPeerGroupIDText = New System.Windows.Forms.Label
        Me.lblPeerGroupIDValue = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblPercentOver = New System.Windows.Forms.Label
        Me.lblBillingPercent = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtPercentOver = New System.Windows.Forms.TextBox
        Me.txtBillingPercent = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ckOver50 = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'lblPeerGroupIDText
        '
        Me.lblPeerGroupIDText.Location = New System.Drawing.Point(8, 12)
        Me.lblPeerGroupIDText.Name = "lblPeerGroupIDText"
        Me.lblPeerGroupIDText.Size = New System.Drawing.Size(80, 23)
        Me.lblPeerGroupIDText.TabIndex = 0
        Me.lblPeerGroupIDText.Text = "Peer Group ID"
        Me.lblPeerGroupIDText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeerGroupIDValue
        '
        Me.lblPeerGroupIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroupIDValue.Location = New System.Drawing.Point(92, 12)
        Me.lblPeerGroupIDValue.Name = "lblPeerGroupIDValue"
        Me.lblPeerGroupIDValue.Size = New System.Drawing.Size(28, 23)
        Me.lblPeerGroupIDValue.TabIndex = 1
        Me.lblPeerGroupIDValue.Text = "999"
        Me.lblPeerGroupIDValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 36)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(80, 23)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercentOver
        '
        Me.lblPercentOver.Location = New System.Drawing.Point(8, 60)
        Me.lblPercentOver.Name = "lblPercentOver"
        Me.lblPercentOver.Size = New System.Drawing.Size(80, 23)
        Me.lblPercentOver.TabIndex = 4
        Me.lblPercentOver.Text = "Percent Over"
        Me.lblPercentOver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBillingPercent
        '
        Me.lblBillingPercent.Location = New System.Drawing.Point(8, 84)
        Me.lblBillingPercent.Name = "lblBillingPercent"
        Me.lblBillingPercent.Size = New System.Drawing.Size(80, 23)
        Me.lblBillingPercent.TabIndex = 6
        Me.lblBillingPercent.Text = "Billing Percent"
        Me.lblBillingPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescription.Location = New System.Drawing.Point(92, 36)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(292, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Tag = "Description"
        '
        'txtPercentOver
        '
        Me.txtPercentOver.Location = New System.Drawing.Point(92, 60)
        Me.txtPercentOver.MaxLength = 2
        Me.txtPercentOver.Name = "txtPercentOver"
        Me.txtPercentOver.Size = New System.Drawing.Size(36, 20)
        Me.txtPercentOver.TabIndex = 5
        Me.txtPercentOver.Tag = "PercentOver"
        Me.txtPercentOver.Text = "0"
        '
        'txtBillingPercent
        '
        Me.txtBillingPercent.Location = New System.Drawing.Point(92, 84)
        Me.txtBillingPercent.MaxLength = 2
        Me.txtBillingPercent.Name = "txtBillingPercent"
        Me.txtBillingPercent.Size = New System.Drawing.Size(36, 20)
        Me.txtBillingPercent.TabIndex = 7
        Me.txtBillingPercent.Tag = "BillingPercent"
        Me.txtBillingPercent.Text = "0"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(312, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 136)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'ckOver50
        '
        Me.ckOver50.AutoSize = True
        Me.ckOver50.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckOver50.Location = New System.Drawing.Point(8, 108)
        Me.ckOver50.Name = "ckOver50"
        Me.ckOver50.Size = New System.Drawing.Size(180, 17)
        Me.ckOver50.TabIndex = 8
        Me.ckOver50.Text = "Contains only Over-50% Vendors"
        '
        'frmPeerGroup
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(396, 164)
        Me.Controls.Add(Me.ckOver50)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtBillingPercent)
        Me.Controls.Add(Me.txtPercentOver)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblBillingPercent)
        Me.Controls.Add(Me.lblPercentOver)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblPeerGroupIDValue)
        Me.Controls.Add(Me.lblPeerGroupIDText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPeerGroup"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Peer Group"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
