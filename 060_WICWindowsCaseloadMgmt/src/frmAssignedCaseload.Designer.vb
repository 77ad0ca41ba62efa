Option Explicit On 
Option Strict On

Partial Class frmAssignedCaseload
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents dgAssignedCaseload As WIC.Windows.Common.DataGrid
    Friend WithEvents grpAssignedCaseload As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.grpAssignedCaseload = New System.Windows.Forms.GroupBox
        Me.dgAssignedCaseload = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAssignedCaseload.SuspendLayout()
        CType(Me.dgAssignedCaseload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(653, 364)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(569, 364)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit..."
        '
        'grpAssignedCaseload
        '
        Me.grpAssignedCaseload.Controls.Add(Me.dgAssignedCaseload)
        Me.grpAssignedCaseload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAssignedCaseload.Location = New System.Drawing.Point(8, 12)
        Me.grpAssignedCaseload.Name = "grpAssignedCaseload"
        Me.grpAssignedCaseload.Size = New System.Drawing.Size(720, 336)
        Me.grpAssignedCaseload.TabIndex = 11
        Me.grpAssignedCaseload.TabStop = False
        '
        'dgAssignedCaseload
        '
        Me.dgAssignedCaseload.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAssignedCaseload.CaptionVisible = False
        Me.dgAssignedCaseload.DataMember = ""
        Me.dgAssignedCaseload.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAssignedCaseload.Location = New System.Drawing.Point(11, 16)
        Me.dgAssignedCaseload.Mode = WIC.Windows.Common.SelectionMode.[Single]
        Me.dgAssignedCaseload.Name = "dgAssignedCaseload"
        Me.dgAssignedCaseload.ReadOnly = True
        Me.dgAssignedCaseload.Size = New System.Drawing.Size(701, 312)
        Me.dgAssignedCaseload.TabIndex = 1
        Me.dgAssignedCaseload.Tag = "AssignedCaseload"
        '
        'frmAssignedCaseload
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 395)
        Me.Controls.Add(Me.grpAssignedCaseload)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAssignedCaseload"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Assigned Caseload"
        Me.grpAssignedCaseload.ResumeLayout(False)
        CType(Me.dgAssignedCaseload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nudEntries As System.Windows.Forms.NumericUpDown = New System.Windows.Forms.NumericUpDown

End Class
