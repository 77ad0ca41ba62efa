<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHouseholdAlerts
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgAlerts As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents grpAlerts As WIC.Windows.Common.GroupBox
    Friend WithEvents btnCopyAlertToNote As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpAlerts = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgAlerts = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnCopyAlertToNote = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpAlerts.SuspendLayout()
        CType(Me.dgAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAlerts
        '
        Me.grpAlerts.Controls.Add(Me.dgAlerts)
        Me.grpAlerts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlerts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpAlerts.Location = New System.Drawing.Point(8, 4)
        Me.grpAlerts.Name = "grpAlerts"
        Me.grpAlerts.Size = New System.Drawing.Size(678, 216)
        Me.grpAlerts.TabIndex = 4
        Me.grpAlerts.TabStop = False
        Me.grpAlerts.Text = "Alerts"
        '
        'dgAlerts
        '
        Me.dgAlerts.AllowUserToAddRows = False
        Me.dgAlerts.AllowUserToDeleteRows = False
        Me.dgAlerts.AllowUserToOrderColumns = True
        Me.dgAlerts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgAlerts.Location = New System.Drawing.Point(4, 16)
        Me.dgAlerts.MultiSelect = False
        Me.dgAlerts.Name = "dgAlerts"
        Me.dgAlerts.ReadOnly = True
        Me.dgAlerts.RowHeadersVisible = False
        Me.dgAlerts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAlerts.Size = New System.Drawing.Size(666, 196)
        Me.dgAlerts.StandardTab = True
        Me.dgAlerts.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(611, 232)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(531, 232)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(451, 232)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(371, 232)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "&Add"
        '
        'btnCopyAlertToNote
        '
        Me.btnCopyAlertToNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCopyAlertToNote.Location = New System.Drawing.Point(8, 232)
        Me.btnCopyAlertToNote.Name = "btnCopyAlertToNote"
        Me.btnCopyAlertToNote.Size = New System.Drawing.Size(125, 23)
        Me.btnCopyAlertToNote.TabIndex = 0
        Me.btnCopyAlertToNote.Text = "&Copy Alert to Note"
        '
        'frmHouseholdAlerts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(690, 264)
        Me.Controls.Add(Me.btnCopyAlertToNote)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.grpAlerts)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Alerts_List_for_Household_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHouseholdAlerts"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpAlerts.ResumeLayout(False)
        CType(Me.dgAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
