<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScannedDocuments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnViewDocument As System.Windows.Forms.Button
    Friend WithEvents btnReassignDocuments As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDocuments As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgScannedDocuments As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgScannedDocuments = New WIC.Windows.Common.DataGrid
        Me.btnViewDocument = New System.Windows.Forms.Button
        Me.btnReassignDocuments = New System.Windows.Forms.Button
        Me.btnDeleteDocuments = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgScannedDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgScannedDocuments
        '
        Me.dgScannedDocuments.CaptionVisible = False
        Me.dgScannedDocuments.DataMember = ""
        Me.dgScannedDocuments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgScannedDocuments.Location = New System.Drawing.Point(40, 40)
        Me.dgScannedDocuments.Mode = WIC.Windows.Common.SelectionMode.Row
        Me.dgScannedDocuments.Name = "dgScannedDocuments"
        Me.dgScannedDocuments.ReadOnly = True
        Me.dgScannedDocuments.Size = New System.Drawing.Size(480, 224)
        Me.dgScannedDocuments.TabIndex = 0
        '
        'btnViewDocument
        '
        Me.btnViewDocument.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDocument.Location = New System.Drawing.Point(40, 296)
        Me.btnViewDocument.Name = "btnViewDocument"
        Me.btnViewDocument.Size = New System.Drawing.Size(96, 23)
        Me.btnViewDocument.TabIndex = 1
        Me.btnViewDocument.Text = "&View Document"
        '
        'btnReassignDocuments
        '
        Me.btnReassignDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReassignDocuments.Location = New System.Drawing.Point(154, 296)
        Me.btnReassignDocuments.Name = "btnReassignDocuments"
        Me.btnReassignDocuments.Size = New System.Drawing.Size(140, 24)
        Me.btnReassignDocuments.TabIndex = 2
        Me.btnReassignDocuments.Text = "&Reassign Document(s)"
        '
        'btnDeleteDocuments
        '
        Me.btnDeleteDocuments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteDocuments.Location = New System.Drawing.Point(311, 296)
        Me.btnDeleteDocuments.Name = "btnDeleteDocuments"
        Me.btnDeleteDocuments.Size = New System.Drawing.Size(120, 23)
        Me.btnDeleteDocuments.TabIndex = 3
        Me.btnDeleteDocuments.Text = "&Delete Document(s)"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(448, 296)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmScannedDocuments
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(568, 350)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteDocuments)
        Me.Controls.Add(Me.btnReassignDocuments)
        Me.Controls.Add(Me.btnViewDocument)
        Me.Controls.Add(Me.dgScannedDocuments)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Scanned_Documents_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScannedDocuments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scanned Documents - [State Wic Id][Name]"
        CType(Me.dgScannedDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
