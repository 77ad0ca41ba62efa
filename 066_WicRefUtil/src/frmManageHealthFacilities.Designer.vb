Partial Class frmManageHealthFacilities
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Friend WithEvents dgHealthFacilities As Wic.Windows.Common.DataGrid
    Friend WithEvents btnDeleteHealthfacility As System.Windows.Forms.Button
    Friend WithEvents btnEditHealthfacility As System.Windows.Forms.Button
    Friend WithEvents btnAddHealthFacility As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgHealthFacilities = New Wic.Windows.Common.DataGrid
        Me.btnDeleteHealthfacility = New System.Windows.Forms.Button
        Me.btnEditHealthfacility = New System.Windows.Forms.Button
        Me.btnAddHealthFacility = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgHealthFacilities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgHealthFacilities
        '
        Me.dgHealthFacilities.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgHealthFacilities.CaptionVisible = False
        Me.dgHealthFacilities.DataMember = ""
        Me.dgHealthFacilities.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHealthFacilities.Location = New System.Drawing.Point(8, 40)
        Me.dgHealthFacilities.Mode = Wic.Windows.Common.SelectionMode.Default
        Me.dgHealthFacilities.Name = "dgHealthFacilities"
        Me.dgHealthFacilities.Size = New System.Drawing.Size(680, 408)
        Me.dgHealthFacilities.TabIndex = 0
        '
        'btnDeleteHealthfacility
        '
        Me.btnDeleteHealthfacility.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteHealthfacility.Location = New System.Drawing.Point(536, 464)
        Me.btnDeleteHealthfacility.Name = "btnDeleteHealthfacility"
        Me.btnDeleteHealthfacility.TabIndex = 6
        Me.btnDeleteHealthfacility.Text = "&Delete"
        '
        'btnEditHealthfacility
        '
        Me.btnEditHealthfacility.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditHealthfacility.Location = New System.Drawing.Point(456, 464)
        Me.btnEditHealthfacility.Name = "btnEditHealthfacility"
        Me.btnEditHealthfacility.TabIndex = 5
        Me.btnEditHealthfacility.Text = "&Edit..."
        '
        'btnAddHealthFacility
        '
        Me.btnAddHealthFacility.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddHealthFacility.Location = New System.Drawing.Point(376, 464)
        Me.btnAddHealthFacility.Name = "btnAddHealthFacility"
        Me.btnAddHealthFacility.TabIndex = 4
        Me.btnAddHealthFacility.Text = "&Add..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(616, 464)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmManageHealthFacilities
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(706, 510)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteHealthfacility)
        Me.Controls.Add(Me.btnEditHealthfacility)
        Me.Controls.Add(Me.btnAddHealthFacility)
        Me.Controls.Add(Me.dgHealthFacilities)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Facilities_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageHealthFacilities"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgHealthFacilities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
