<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneratePCFile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents prgPC20 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblEstimatedTime As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.prgPC20 = New System.Windows.Forms.ProgressBar
        Me.lblEstimatedTime = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblRecordCount = New System.Windows.Forms.Label
        Me.tmrPC20XX = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'prgPC20
        '
        Me.prgPC20.Location = New System.Drawing.Point(8, 24)
        Me.prgPC20.Name = "prgPC20"
        Me.prgPC20.Size = New System.Drawing.Size(344, 23)
        Me.prgPC20.TabIndex = 0
        Me.prgPC20.Tag = ""
        '
        'lblEstimatedTime
        '
        Me.lblEstimatedTime.Location = New System.Drawing.Point(8, 59)
        Me.lblEstimatedTime.Name = "lblEstimatedTime"
        Me.lblEstimatedTime.Size = New System.Drawing.Size(220, 16)
        Me.lblEstimatedTime.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(276, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Location = New System.Drawing.Point(6, 80)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(220, 16)
        Me.lblRecordCount.TabIndex = 3
        '
        'frmGeneratePCFile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(360, 102)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblEstimatedTime)
        Me.Controls.Add(Me.prgPC20)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGeneratePCFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tmrPC20XX As System.Windows.Forms.Timer
End Class
