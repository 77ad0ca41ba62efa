Partial Class frmFixedLocations

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpFixedNighttimeLocation As System.Windows.Forms.GroupBox
    Friend WithEvents dgFixedNighttimeLocation As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.grpFixedNighttimeLocation = New System.Windows.Forms.GroupBox()
        Me.dgFixedNighttimeLocation = New WIC.Windows.Common.DataGrid()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpFixedNighttimeLocation.SuspendLayout()
        CType(Me.dgFixedNighttimeLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(244, 220)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(160, 220)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(76, 220)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'grpFixedNighttimeLocation
        '
        Me.grpFixedNighttimeLocation.Controls.Add(Me.dgFixedNighttimeLocation)
        Me.grpFixedNighttimeLocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFixedNighttimeLocation.Location = New System.Drawing.Point(8, 8)
        Me.grpFixedNighttimeLocation.Name = "grpFixedNighttimeLocation"
        Me.grpFixedNighttimeLocation.Size = New System.Drawing.Size(400, 195)
        Me.grpFixedNighttimeLocation.TabIndex = 0
        Me.grpFixedNighttimeLocation.TabStop = False
        '
        'dgFixedNighttimeLocation
        '
        Me.dgFixedNighttimeLocation.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgFixedNighttimeLocation.CaptionVisible = False
        Me.dgFixedNighttimeLocation.DataMember = ""
        Me.dgFixedNighttimeLocation.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFixedNighttimeLocation.Location = New System.Drawing.Point(8, 16)
        Me.dgFixedNighttimeLocation.Mode = WIC.Windows.Common.SelectionMode.Normal
        Me.dgFixedNighttimeLocation.Name = "dgFixedNighttimeLocation"
        Me.dgFixedNighttimeLocation.ReadOnly = True
        Me.dgFixedNighttimeLocation.Size = New System.Drawing.Size(380, 168)
        Me.dgFixedNighttimeLocation.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(328, 220)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmFixedLocations
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(414, 251)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.grpFixedNighttimeLocation)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Fixed_Nighttime_Locations_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFixedLocations"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fixed Nighttime Location"
        Me.grpFixedNighttimeLocation.ResumeLayout(False)
        CType(Me.dgFixedNighttimeLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
