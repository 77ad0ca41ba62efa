<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodPrescriptionEditItem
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
        Me.components = New System.ComponentModel.Container
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.nupQuantity = New WIC.Windows.Common.SpinControl
        Me.grpSpecialPrescription = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstReason = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPhysician = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblSpecialEndDate = New System.Windows.Forms.Label
        Me.lblSpecialStartDate = New System.Windows.Forms.Label
        Me.lblItemDescriptionVal = New System.Windows.Forms.Label
        Me.lblItemQuantity = New System.Windows.Forms.Label
        Me.lblSpecialStart = New System.Windows.Forms.Label
        Me.lblDebugInfo = New System.Windows.Forms.Label
        CType(Me.nupQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSpecialPrescription.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(355, 266)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(267, 266)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'nupQuantity
        '
        Me.nupQuantity.DecimalPlaces = 2
        Me.nupQuantity.Location = New System.Drawing.Point(123, 62)
        Me.nupQuantity.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.nupQuantity.Name = "nupQuantity"
        Me.nupQuantity.Size = New System.Drawing.Size(65, 20)
        Me.nupQuantity.TabIndex = 0
        Me.nupQuantity.Tag = "Quantity"
        '
        'grpSpecialPrescription
        '
        Me.grpSpecialPrescription.Controls.Add(Me.lstReason)
        Me.grpSpecialPrescription.Controls.Add(Me.Label1)
        Me.grpSpecialPrescription.Controls.Add(Me.lblPhysician)
        Me.grpSpecialPrescription.Controls.Add(Me.Label2)
        Me.grpSpecialPrescription.Controls.Add(Me.lblEndDate)
        Me.grpSpecialPrescription.Controls.Add(Me.lblStartDate)
        Me.grpSpecialPrescription.Controls.Add(Me.lblSpecialEndDate)
        Me.grpSpecialPrescription.Controls.Add(Me.lblSpecialStartDate)
        Me.grpSpecialPrescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSpecialPrescription.Location = New System.Drawing.Point(15, 97)
        Me.grpSpecialPrescription.Name = "grpSpecialPrescription"
        Me.grpSpecialPrescription.Size = New System.Drawing.Size(345, 146)
        Me.grpSpecialPrescription.TabIndex = 1
        Me.grpSpecialPrescription.TabStop = False
        Me.grpSpecialPrescription.Text = "Special Prescription"
        '
        'lstReason
        '
        Me.lstReason.Location = New System.Drawing.Point(108, 53)
        Me.lstReason.Name = "lstReason"
        Me.lstReason.ScrollAlwaysVisible = True
        Me.lstReason.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstReason.Size = New System.Drawing.Size(228, 56)
        Me.lstReason.TabIndex = 20
        Me.lstReason.TabStop = False
        Me.lstReason.Tag = "Reason"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 14)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Reason(s)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPhysician
        '
        Me.lblPhysician.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPhysician.Location = New System.Drawing.Point(105, 122)
        Me.lblPhysician.Name = "lblPhysician"
        Me.lblPhysician.Size = New System.Drawing.Size(231, 13)
        Me.lblPhysician.TabIndex = 18
        Me.lblPhysician.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 14)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Physician's Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndDate
        '
        Me.lblEndDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEndDate.Location = New System.Drawing.Point(255, 24)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(65, 13)
        Me.lblEndDate.TabIndex = 16
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartDate
        '
        Me.lblStartDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStartDate.Location = New System.Drawing.Point(107, 24)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(65, 13)
        Me.lblStartDate.TabIndex = 15
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpecialEndDate
        '
        Me.lblSpecialEndDate.Location = New System.Drawing.Point(194, 22)
        Me.lblSpecialEndDate.Name = "lblSpecialEndDate"
        Me.lblSpecialEndDate.Size = New System.Drawing.Size(56, 16)
        Me.lblSpecialEndDate.TabIndex = 2
        Me.lblSpecialEndDate.Text = "End Date"
        Me.lblSpecialEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpecialStartDate
        '
        Me.lblSpecialStartDate.Location = New System.Drawing.Point(46, 24)
        Me.lblSpecialStartDate.Name = "lblSpecialStartDate"
        Me.lblSpecialStartDate.Size = New System.Drawing.Size(56, 14)
        Me.lblSpecialStartDate.TabIndex = 0
        Me.lblSpecialStartDate.Text = "Start Date"
        Me.lblSpecialStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblItemDescriptionVal
        '
        Me.lblItemDescriptionVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblItemDescriptionVal.Location = New System.Drawing.Point(120, 14)
        Me.lblItemDescriptionVal.Name = "lblItemDescriptionVal"
        Me.lblItemDescriptionVal.Size = New System.Drawing.Size(312, 28)
        Me.lblItemDescriptionVal.TabIndex = 8
        Me.lblItemDescriptionVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItemQuantity
        '
        Me.lblItemQuantity.Location = New System.Drawing.Point(29, 62)
        Me.lblItemQuantity.Name = "lblItemQuantity"
        Me.lblItemQuantity.Size = New System.Drawing.Size(88, 16)
        Me.lblItemQuantity.TabIndex = 9
        Me.lblItemQuantity.Text = "Quantity of Item"
        Me.lblItemQuantity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpecialStart
        '
        Me.lblSpecialStart.Location = New System.Drawing.Point(29, 20)
        Me.lblSpecialStart.Name = "lblSpecialStart"
        Me.lblSpecialStart.Size = New System.Drawing.Size(88, 16)
        Me.lblSpecialStart.TabIndex = 7
        Me.lblSpecialStart.Text = "Item Description"
        Me.lblSpecialStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDebugInfo
        '
        Me.lblDebugInfo.BackColor = System.Drawing.Color.LavenderBlush
        Me.lblDebugInfo.Location = New System.Drawing.Point(224, -2)
        Me.lblDebugInfo.Name = "lblDebugInfo"
        Me.lblDebugInfo.Size = New System.Drawing.Size(183, 96)
        Me.lblDebugInfo.TabIndex = 14
        Me.lblDebugInfo.Text = "Debug Info"
        Me.lblDebugInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDebugInfo.Visible = False
        '
        'frmFoodPrescriptionEditItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(441, 301)
        Me.Controls.Add(Me.lblDebugInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.nupQuantity)
        Me.Controls.Add(Me.grpSpecialPrescription)
        Me.Controls.Add(Me.lblItemDescriptionVal)
        Me.Controls.Add(Me.lblItemQuantity)
        Me.Controls.Add(Me.lblSpecialStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodPrescriptionEditItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Prescription Food Item"
        CType(Me.nupQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSpecialPrescription.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents nupQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpSpecialPrescription As WIC.Windows.Common.GroupBox
    Friend WithEvents lblSpecialEndDate As System.Windows.Forms.Label
    Friend WithEvents lblSpecialStartDate As System.Windows.Forms.Label
    Friend WithEvents lblItemDescriptionVal As System.Windows.Forms.Label
    Friend WithEvents lblItemQuantity As System.Windows.Forms.Label
    Friend WithEvents lblSpecialStart As System.Windows.Forms.Label
    Friend WithEvents lblDebugInfo As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblPhysician As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstReason As System.Windows.Forms.ListBox

End Class
