<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttachDocumentVendorList
    Inherits WIC.Windows.Vendor.frmDialogBase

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
        Me.lblVendorName = New WIC.Windows.Common.LabelControl
        Me.lblVendorNameData = New WIC.Windows.Common.ValueLabelControl
        Me.lblStampNumber = New WIC.Windows.Common.LabelControl
        Me.lblStampNumberData = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendorID = New WIC.Windows.Common.LabelControl
        Me.lblVendorIDData = New WIC.Windows.Common.ValueLabelControl
        Me.btnUpload = New WIC.Windows.Common.ButtonControl
        Me.btnScan = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblVendorName
        '
        Me.lblVendorName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorName.Location = New System.Drawing.Point(3, 11)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorName.Size = New System.Drawing.Size(91, 20)
        Me.lblVendorName.TabIndex = 0
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorNameData
        '
        Me.lblVendorNameData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorNameData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorNameData.Location = New System.Drawing.Point(101, 15)
        Me.lblVendorNameData.Name = "lblVendorNameData"
        Me.lblVendorNameData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorNameData.Size = New System.Drawing.Size(275, 40)
        Me.lblVendorNameData.TabIndex = 1
        Me.lblVendorNameData.Text = "lblVendorNameData"
        Me.lblVendorNameData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblStampNumber
        '
        Me.lblStampNumber.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblStampNumber.Location = New System.Drawing.Point(0, 59)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStampNumber.Size = New System.Drawing.Size(94, 20)
        Me.lblStampNumber.TabIndex = 2
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampNumberData
        '
        Me.lblStampNumberData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblStampNumberData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberData.Location = New System.Drawing.Point(101, 59)
        Me.lblStampNumberData.Name = "lblStampNumberData"
        Me.lblStampNumberData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStampNumberData.Size = New System.Drawing.Size(55, 20)
        Me.lblStampNumberData.TabIndex = 3
        Me.lblStampNumberData.Text = "________"
        Me.lblStampNumberData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorID
        '
        Me.lblVendorID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorID.Location = New System.Drawing.Point(177, 59)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorID.Size = New System.Drawing.Size(65, 20)
        Me.lblVendorID.TabIndex = 4
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorIDData
        '
        Me.lblVendorIDData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorIDData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDData.Location = New System.Drawing.Point(251, 59)
        Me.lblVendorIDData.Name = "lblVendorIDData"
        Me.lblVendorIDData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorIDData.Size = New System.Drawing.Size(49, 20)
        Me.lblVendorIDData.TabIndex = 5
        Me.lblVendorIDData.Text = "_______"
        Me.lblVendorIDData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpload
        '
        Me.btnUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUpload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpload.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnUpload.Image = Nothing
        Me.btnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnUpload.Location = New System.Drawing.Point(152, 92)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnUpload.Size = New System.Drawing.Size(139, 23)
        Me.btnUpload.TabIndex = 10
        Me.btnUpload.Text = "&Upload Document..."
        Me.btnUpload.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnScan
        '
        Me.btnScan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnScan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnScan.Image = Nothing
        Me.btnScan.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnScan.Location = New System.Drawing.Point(21, 92)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnScan.Size = New System.Drawing.Size(120, 23)
        Me.btnScan.TabIndex = 9
        Me.btnScan.Text = "&Scan Document..."
        Me.btnScan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(303, 92)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAttachDocumentVendorList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(388, 128)
        Me.Controls.Add(Me.btnUpload)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblVendorIDData)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblStampNumberData)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.lblVendorNameData)
        Me.Controls.Add(Me.lblVendorName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttachDocumentVendorList"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmAttachDocumentVendorList"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVendorName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorNameData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblStampNumber As WIC.Windows.Common.LabelControl
    Friend WithEvents lblStampNumberData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendorID As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorIDData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents btnUpload As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnScan As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
