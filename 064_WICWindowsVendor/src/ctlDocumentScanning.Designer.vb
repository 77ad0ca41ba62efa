<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlDocumentScanning
    Inherits ctlTabBase

    'Control overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDeleteDocuments As System.Windows.Forms.Button
    Friend WithEvents btnReassignDocuments As System.Windows.Forms.Button
    Friend WithEvents btnViewDocument As System.Windows.Forms.Button
    Friend WithEvents btnUploadDocument As System.Windows.Forms.Button
    Friend WithEvents dgScannedDocuments As WIC.Windows.Common.DataGrid
    Friend WithEvents btnScanDocument As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDeleteDocuments = New System.Windows.Forms.Button
        Me.btnReassignDocuments = New System.Windows.Forms.Button
        Me.btnViewDocument = New System.Windows.Forms.Button
        Me.btnScanDocument = New System.Windows.Forms.Button
        Me.btnUploadDocument = New System.Windows.Forms.Button
        Me.dgScannedDocuments = New WIC.Windows.Common.DataGrid
        CType(Me.dgScannedDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDeleteDocuments
        '
        Me.btnDeleteDocuments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteDocuments.Location = New System.Drawing.Point(665, 359)
        Me.btnDeleteDocuments.Name = "btnDeleteDocuments"
        Me.btnDeleteDocuments.Size = New System.Drawing.Size(116, 24)
        Me.btnDeleteDocuments.TabIndex = 8
        Me.btnDeleteDocuments.Text = "&Delete Document"
        '
        'btnReassignDocuments
        '
        Me.btnReassignDocuments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReassignDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReassignDocuments.Location = New System.Drawing.Point(524, 359)
        Me.btnReassignDocuments.Name = "btnReassignDocuments"
        Me.btnReassignDocuments.Size = New System.Drawing.Size(134, 24)
        Me.btnReassignDocuments.TabIndex = 5
        Me.btnReassignDocuments.Text = "&Reassign Document..."
        '
        'btnViewDocument
        '
        Me.btnViewDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDocument.Location = New System.Drawing.Point(401, 359)
        Me.btnViewDocument.Name = "btnViewDocument"
        Me.btnViewDocument.Size = New System.Drawing.Size(116, 24)
        Me.btnViewDocument.TabIndex = 4
        Me.btnViewDocument.Text = "&View Document"
        '
        'btnScanDocument
        '
        Me.btnScanDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScanDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnScanDocument.Location = New System.Drawing.Point(102, 359)
        Me.btnScanDocument.Name = "btnScanDocument"
        Me.btnScanDocument.Size = New System.Drawing.Size(116, 24)
        Me.btnScanDocument.TabIndex = 2
        Me.btnScanDocument.Text = "&Scan Document..."
        '
        'btnUploadDocument
        '
        Me.btnUploadDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUploadDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUploadDocument.Location = New System.Drawing.Point(226, 359)
        Me.btnUploadDocument.Name = "btnUploadDocument"
        Me.btnUploadDocument.Size = New System.Drawing.Size(116, 24)
        Me.btnUploadDocument.TabIndex = 3
        Me.btnUploadDocument.Text = "&Upload Document..."
        '
        'dgScannedDocuments
        '
        Me.dgScannedDocuments.AllowNavigation = False
        Me.dgScannedDocuments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgScannedDocuments.CaptionVisible = False
        Me.dgScannedDocuments.DataMember = ""
        Me.dgScannedDocuments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgScannedDocuments.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dgScannedDocuments.Location = New System.Drawing.Point(3, 3)
        Me.dgScannedDocuments.Mode = WIC.Windows.Common.SelectionMode.Row
        Me.dgScannedDocuments.Name = "dgScannedDocuments"
        Me.dgScannedDocuments.ParentRowsVisible = False
        Me.dgScannedDocuments.PreferredColumnWidth = 125
        Me.dgScannedDocuments.ReadOnly = True
        Me.dgScannedDocuments.RowHeadersVisible = False
        Me.dgScannedDocuments.Size = New System.Drawing.Size(779, 350)
        Me.dgScannedDocuments.TabIndex = 1
        '
        'ctlDocumentScanning
        '
        Me.Controls.Add(Me.btnDeleteDocuments)
        Me.Controls.Add(Me.btnUploadDocument)
        Me.Controls.Add(Me.btnReassignDocuments)
        Me.Controls.Add(Me.btnViewDocument)
        Me.Controls.Add(Me.btnScanDocument)
        Me.Controls.Add(Me.dgScannedDocuments)
        Me.Name = "ctlDocumentScanning"
        Me.Size = New System.Drawing.Size(785, 391)
        CType(Me.dgScannedDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
