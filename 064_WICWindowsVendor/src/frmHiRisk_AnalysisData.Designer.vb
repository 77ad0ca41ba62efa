<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHiRisk_AnalysisData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHiRisk_AnalysisData))
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblTip = New System.Windows.Forms.Label
        Me.btnViewFIDetails = New System.Windows.Forms.Button
        Me.lblCName = New System.Windows.Forms.Label
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.lblValue = New System.Windows.Forms.Label
        Me.lblCDescription = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblStamp = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.Location = New System.Drawing.Point(757, 247)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Close"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblTip
        '
        Me.lblTip.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTip.Location = New System.Drawing.Point(610, 28)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(25, 16)
        Me.lblTip.TabIndex = 31
        Me.lblTip.Text = "00"
        '
        'btnViewFIDetails
        '
        Me.btnViewFIDetails.Location = New System.Drawing.Point(12, 247)
        Me.btnViewFIDetails.Name = "btnViewFIDetails"
        Me.btnViewFIDetails.Size = New System.Drawing.Size(182, 23)
        Me.btnViewFIDetails.TabIndex = 1
        Me.btnViewFIDetails.Text = "&Food Instruments Redeemed"
        Me.btnViewFIDetails.UseVisualStyleBackColor = True
        '
        'lblCName
        '
        Me.lblCName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCName.Location = New System.Drawing.Point(110, 25)
        Me.lblCName.Name = "lblCName"
        Me.lblCName.Size = New System.Drawing.Size(428, 19)
        Me.lblCName.TabIndex = 32
        Me.lblCName.Text = "Criteria Name"
        '
        'lblVendorName
        '
        Me.lblVendorName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorName.Location = New System.Drawing.Point(110, 9)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(358, 16)
        Me.lblVendorName.TabIndex = 34
        Me.lblVendorName.Text = "Vendor Name"
        '
        'lblValue
        '
        Me.lblValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblValue.Location = New System.Drawing.Point(766, 28)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(45, 16)
        Me.lblValue.TabIndex = 33
        Me.lblValue.Text = "Val"
        '
        'lblCDescription
        '
        Me.lblCDescription.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCDescription.Location = New System.Drawing.Point(110, 57)
        Me.lblCDescription.Name = "lblCDescription"
        Me.lblCDescription.Size = New System.Drawing.Size(722, 161)
        Me.lblCDescription.TabIndex = 35
        Me.lblCDescription.Text = "Description"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(552, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "TIP Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Vendor Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(726, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Criterion Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(41, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Description"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(683, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Stamp Number"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(549, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Vendor ID"
        '
        'lblStamp
        '
        Me.lblStamp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStamp.Location = New System.Drawing.Point(766, 9)
        Me.lblStamp.Name = "lblStamp"
        Me.lblStamp.Size = New System.Drawing.Size(66, 16)
        Me.lblStamp.TabIndex = 42
        Me.lblStamp.Text = "Stamp"
        '
        'lblID
        '
        Me.lblID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblID.Location = New System.Drawing.Point(610, 9)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(70, 13)
        Me.lblID.TabIndex = 41
        Me.lblID.Text = "ID"
        '
        'frmHiRisk_AnalysisData
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(844, 281)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblStamp)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCDescription)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.lblCName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.btnViewFIDetails)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHiRisk_AnalysisData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "High Risk Criterion Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents btnViewFIDetails As System.Windows.Forms.Button
    Friend WithEvents lblCName As System.Windows.Forms.Label
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblCDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblStamp As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
End Class
