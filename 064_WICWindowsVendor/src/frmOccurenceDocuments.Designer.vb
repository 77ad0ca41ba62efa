<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOccurenceDocuments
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
    Private Sub InitializeComponent()
        Me.btnUploadDocument = New System.Windows.Forms.Button
        Me.btnScanDocument = New System.Windows.Forms.Button
        Me.btnDeleteDocuments = New System.Windows.Forms.Button
        Me.btnReassignDocuments = New System.Windows.Forms.Button
        Me.btnViewDocument = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ctlDocumentScanning = New WIC.Windows.Vendor.ctlDocumentScanning
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnUploadDocument
        '
        Me.btnUploadDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUploadDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUploadDocument.Location = New System.Drawing.Point(140, 398)
        Me.btnUploadDocument.Name = "btnUploadDocument"
        Me.btnUploadDocument.Size = New System.Drawing.Size(116, 24)
        Me.btnUploadDocument.TabIndex = 3
        Me.btnUploadDocument.Text = "&Upload Document..."
        '
        'btnScanDocument
        '
        Me.btnScanDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScanDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScanDocument.Location = New System.Drawing.Point(13, 398)
        Me.btnScanDocument.Name = "btnScanDocument"
        Me.btnScanDocument.Size = New System.Drawing.Size(116, 24)
        Me.btnScanDocument.TabIndex = 2
        Me.btnScanDocument.Text = "&Scan Document..."
        '
        'btnDeleteDocuments
        '
        Me.btnDeleteDocuments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDocuments.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDeleteDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteDocuments.Location = New System.Drawing.Point(537, 398)
        Me.btnDeleteDocuments.Name = "btnDeleteDocuments"
        Me.btnDeleteDocuments.Size = New System.Drawing.Size(116, 24)
        Me.btnDeleteDocuments.TabIndex = 6
        Me.btnDeleteDocuments.Text = "&Delete Document"
        '
        'btnReassignDocuments
        '
        Me.btnReassignDocuments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReassignDocuments.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnReassignDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReassignDocuments.Location = New System.Drawing.Point(392, 398)
        Me.btnReassignDocuments.Name = "btnReassignDocuments"
        Me.btnReassignDocuments.Size = New System.Drawing.Size(134, 24)
        Me.btnReassignDocuments.TabIndex = 5
        Me.btnReassignDocuments.Text = "&Reassign Document..."
        '
        'btnViewDocument
        '
        Me.btnViewDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDocument.Location = New System.Drawing.Point(266, 398)
        Me.btnViewDocument.Name = "btnViewDocument"
        Me.btnViewDocument.Size = New System.Drawing.Size(116, 24)
        Me.btnViewDocument.TabIndex = 4
        Me.btnViewDocument.Text = "&View Document"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(744, 398)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(70, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ctlDocumentScanning
        '
        Me.ctlDocumentScanning.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ctlDocumentScanning.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ctlDocumentScanning.BackColor = System.Drawing.Color.Transparent
        Me.ctlDocumentScanning.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlDocumentScanning.Location = New System.Drawing.Point(-1, -1)
        Me.ctlDocumentScanning.Mode = WIC.Windows.Common.FormModeTypeEnum.View
        Me.ctlDocumentScanning.Name = "ctlDocumentScanning"
        Me.ctlDocumentScanning.Occurence = Nothing
        Me.ctlDocumentScanning.OccurenceTypeID = 0
        Me.ctlDocumentScanning.ParentOccurence = Nothing
        Me.ctlDocumentScanning.SelectedDate = New Date(CType(0, Long))
        Me.ctlDocumentScanning.Size = New System.Drawing.Size(832, 400)
        Me.ctlDocumentScanning.TabIndex = 1
        Me.ctlDocumentScanning.VendorId = Nothing
        '
        'frmOccurenceDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(830, 435)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUploadDocument)
        Me.Controls.Add(Me.btnScanDocument)
        Me.Controls.Add(Me.btnDeleteDocuments)
        Me.Controls.Add(Me.btnReassignDocuments)
        Me.Controls.Add(Me.btnViewDocument)
        Me.Controls.Add(Me.ctlDocumentScanning)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOccurenceDocuments"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attach Document"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctlDocumentScanning As WIC.Windows.Vendor.ctlDocumentScanning
    Friend WithEvents btnUploadDocument As System.Windows.Forms.Button
    Friend WithEvents btnScanDocument As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDocuments As System.Windows.Forms.Button
    Friend WithEvents btnReassignDocuments As System.Windows.Forms.Button
    Friend WithEvents btnViewDocument As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
