<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditGrantee
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lstAvailableAgencies = New System.Windows.Forms.ListBox
        Me.lstSelectedAgencies = New System.Windows.Forms.ListBox
        Me.lblNumber = New System.Windows.Forms.Label
        Me.txtGranteeNumber = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtGranteeName = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.lblInstruction = New System.Windows.Forms.Label
        Me.lblAvailableAgencies = New System.Windows.Forms.Label
        Me.lblSelectedAgencies = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lstAvailableAgencies
        '
        Me.lstAvailableAgencies.FormattingEnabled = True
        Me.lstAvailableAgencies.Location = New System.Drawing.Point(6, 162)
        Me.lstAvailableAgencies.Name = "lstAvailableAgencies"
        Me.lstAvailableAgencies.Size = New System.Drawing.Size(229, 238)
        Me.lstAvailableAgencies.TabIndex = 6
        '
        'lstSelectedAgencies
        '
        Me.lstSelectedAgencies.FormattingEnabled = True
        Me.lstSelectedAgencies.Location = New System.Drawing.Point(286, 162)
        Me.lstSelectedAgencies.Name = "lstSelectedAgencies"
        Me.lstSelectedAgencies.Size = New System.Drawing.Size(229, 238)
        Me.lstSelectedAgencies.TabIndex = 9
        '
        'lblNumber
        '
        Me.lblNumber.Location = New System.Drawing.Point(58, 28)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(90, 13)
        Me.lblNumber.TabIndex = 0
        Me.lblNumber.Text = "Grantee Number"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGranteeNumber
        '
        Me.txtGranteeNumber.Enabled = False
        Me.txtGranteeNumber.Location = New System.Drawing.Point(152, 25)
        Me.txtGranteeNumber.MaxLength = 50
        Me.txtGranteeNumber.Name = "txtGranteeNumber"
        Me.txtGranteeNumber.Size = New System.Drawing.Size(185, 20)
        Me.txtGranteeNumber.TabIndex = 1
        Me.txtGranteeNumber.Text = "GranteeNumber"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(58, 58)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(90, 13)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Grantee Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGranteeName
        '
        Me.txtGranteeName.Location = New System.Drawing.Point(152, 55)
        Me.txtGranteeName.MaxLength = 50
        Me.txtGranteeName.Name = "txtGranteeName"
        Me.txtGranteeName.Size = New System.Drawing.Size(296, 20)
        Me.txtGranteeName.TabIndex = 3
        Me.txtGranteeName.Text = "GranteeName"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(243, 225)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(35, 34)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(243, 286)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(35, 34)
        Me.btnRemove.TabIndex = 10
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'lblInstruction
        '
        Me.lblInstruction.Location = New System.Drawing.Point(11, 85)
        Me.lblInstruction.Name = "lblInstruction"
        Me.lblInstruction.Size = New System.Drawing.Size(507, 31)
        Me.lblInstruction.TabIndex = 4
        Me.lblInstruction.Text = "lblInstruction"
        Me.lblInstruction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAvailableAgencies
        '
        Me.lblAvailableAgencies.AutoSize = True
        Me.lblAvailableAgencies.Location = New System.Drawing.Point(58, 136)
        Me.lblAvailableAgencies.Name = "lblAvailableAgencies"
        Me.lblAvailableAgencies.Size = New System.Drawing.Size(97, 13)
        Me.lblAvailableAgencies.TabIndex = 5
        Me.lblAvailableAgencies.Text = "Available Agencies"
        '
        'lblSelectedAgencies
        '
        Me.lblSelectedAgencies.AutoSize = True
        Me.lblSelectedAgencies.Location = New System.Drawing.Point(355, 136)
        Me.lblSelectedAgencies.Name = "lblSelectedAgencies"
        Me.lblSelectedAgencies.Size = New System.Drawing.Size(96, 13)
        Me.lblSelectedAgencies.TabIndex = 8
        Me.lblSelectedAgencies.Text = "Selected Agencies"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(316, 415)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(419, 415)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmEditGrantee
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(522, 456)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblSelectedAgencies)
        Me.Controls.Add(Me.lblAvailableAgencies)
        Me.Controls.Add(Me.lblInstruction)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtGranteeNumber)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.txtGranteeName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lstSelectedAgencies)
        Me.Controls.Add(Me.lstAvailableAgencies)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditGrantee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEditGrantee"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstAvailableAgencies As System.Windows.Forms.ListBox
    Friend WithEvents lstSelectedAgencies As System.Windows.Forms.ListBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtGranteeNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtGranteeName As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents lblAvailableAgencies As System.Windows.Forms.Label
    Friend WithEvents lblSelectedAgencies As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
