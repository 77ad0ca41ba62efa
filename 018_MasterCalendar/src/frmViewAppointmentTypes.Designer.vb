<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewAppointmentTypes
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.grpAppointmentTypes = New System.Windows.Forms.GroupBox
        Me.dgAppointmentTypes = New WIC.Windows.Common.DataGrid
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAppointmentTypes.SuspendLayout()
        CType(Me.dgAppointmentTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(180, 172)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit..."
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(100, 172)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add..."
        '
        'grpAppointmentTypes
        '
        Me.grpAppointmentTypes.Controls.Add(Me.dgAppointmentTypes)
        Me.grpAppointmentTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAppointmentTypes.Location = New System.Drawing.Point(8, 4)
        Me.grpAppointmentTypes.Name = "grpAppointmentTypes"
        Me.grpAppointmentTypes.Size = New System.Drawing.Size(408, 156)
        Me.grpAppointmentTypes.TabIndex = 0
        Me.grpAppointmentTypes.TabStop = False
        '
        'dgAppointmentTypes
        '
        Me.dgAppointmentTypes.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAppointmentTypes.CaptionVisible = False
        Me.dgAppointmentTypes.DataMember = ""
        Me.dgAppointmentTypes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAppointmentTypes.Location = New System.Drawing.Point(8, 15)
        Me.dgAppointmentTypes.Name = "dgAppointmentTypes"
        Me.dgAppointmentTypes.ParentRowsVisible = False
        Me.dgAppointmentTypes.RowHeadersVisible = False
        Me.dgAppointmentTypes.SelectionBackColor = System.Drawing.SystemColors.HotTrack
        Me.dgAppointmentTypes.Size = New System.Drawing.Size(392, 132)
        Me.dgAppointmentTypes.TabIndex = 0
        Me.dgAppointmentTypes.Tag = "Appointment Types"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(262, 172)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(342, 172)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmViewAppointmentTypes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(422, 203)
        Me.Controls.Add(Me.grpAppointmentTypes)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Appointment_Types_SCREEN.htm" & vbTab & vbTab)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewAppointmentTypes"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.grpAppointmentTypes.ResumeLayout(False)
        CType(Me.dgAppointmentTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgAppointmentTypes As WIC.Windows.Common.DataGrid
    Friend WithEvents grpAppointmentTypes As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region

End Class
