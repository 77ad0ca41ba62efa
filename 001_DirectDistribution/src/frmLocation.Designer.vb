Partial Class frmLocation
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboInventoryLocation As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblInventoryLocation As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cboInventoryLocation = New System.Windows.Forms.ComboBox
        Me.lblInventoryLocation = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblLocation = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cboInventoryLocation
        '
        Me.cboInventoryLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInventoryLocation.Location = New System.Drawing.Point(72, 16)
        Me.cboInventoryLocation.Name = "cboInventoryLocation"
        Me.cboInventoryLocation.Size = New System.Drawing.Size(240, 21)
        Me.cboInventoryLocation.TabIndex = 1
        Me.cboInventoryLocation.Tag = "Inventory Location"
        '
        'lblInventoryLocation
        '
        Me.lblInventoryLocation.Location = New System.Drawing.Point(8, 16)
        Me.lblInventoryLocation.Name = "lblInventoryLocation"
        Me.lblInventoryLocation.Size = New System.Drawing.Size(60, 20)
        Me.lblInventoryLocation.TabIndex = 5
        Me.lblInventoryLocation.Text = "Location "
        Me.lblInventoryLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(235, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(147, 72)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'lblLocation
        '
        Me.lblLocation.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLocation.Location = New System.Drawing.Point(72, 17)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(241, 20)
        Me.lblLocation.TabIndex = 6
        Me.lblLocation.Tag = "Inventory Location"
        Me.lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmLocation
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(322, 104)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblInventoryLocation)
        Me.Controls.Add(Me.cboInventoryLocation)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLocation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventory Location"
        Me.ResumeLayout(False)

    End Sub

End Class
