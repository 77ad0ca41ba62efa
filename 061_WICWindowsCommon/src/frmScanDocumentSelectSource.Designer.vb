<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanDocumentSelectSource
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents lblSources As System.Windows.Forms.Label
    Public WithEvents lstSources As System.Windows.Forms.ListBox
    Public WithEvents btnOK As ButtonControl
    Public WithEvents btnCancel As ButtonControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSources = New System.Windows.Forms.Label
        Me.lstSources = New System.Windows.Forms.ListBox
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.SuspendLayout()
        '
        'lblSources
        '
        Me.lblSources.Location = New System.Drawing.Point(8, 8)
        Me.lblSources.Name = "lblSources"
        Me.lblSources.Size = New System.Drawing.Size(304, 20)
        Me.lblSources.TabIndex = 0
        Me.lblSources.Text = "Imaging Source"
        '
        'lstSources
        '
        Me.lstSources.Location = New System.Drawing.Point(8, 32)
        Me.lstSources.Name = "lstSources"
        Me.lstSources.Size = New System.Drawing.Size(304, 108)
        Me.lstSources.TabIndex = 1
        Me.lstSources.Tag = "Imaging Source"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(156, 152)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(237, 152)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmScanDocumentSelectSource
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(320, 184)
        Me.Controls.Add(Me.lblSources)
        Me.Controls.Add(Me.lstSources)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScanDocumentSelectSource"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

End Class
