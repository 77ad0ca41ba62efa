Partial Public Class frmScanAssignToMembers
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

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lstvwHouseholdMembers As System.Windows.Forms.ListView
    Friend WithEvents columnName As System.Windows.Forms.ColumnHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lstvwHouseholdMembers = New System.Windows.Forms.ListView()
        Me.columnName = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(208, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(72, 224)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(344, 24)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Please select additional household members to assign scanned document to."
        '
        'lstvwHouseholdMembers
        '
        Me.lstvwHouseholdMembers.CheckBoxes = True
        Me.lstvwHouseholdMembers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnName})
        Me.lstvwHouseholdMembers.Location = New System.Drawing.Point(24, 64)
        Me.lstvwHouseholdMembers.Name = "lstvwHouseholdMembers"
        Me.lstvwHouseholdMembers.Size = New System.Drawing.Size(312, 144)
        Me.lstvwHouseholdMembers.TabIndex = 1
        Me.lstvwHouseholdMembers.View = System.Windows.Forms.View.List
        '
        'columnName
        '
        Me.columnName.Text = "Name"
        '
        'frmScanAssignToMembers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(362, 279)
        Me.Controls.Add(Me.lstvwHouseholdMembers)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmScanAssignToMembers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Additional Members"
        Me.ResumeLayout(False)

    End Sub

End Class
