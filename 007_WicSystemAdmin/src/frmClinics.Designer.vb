Partial Public Class frmClinics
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpServiceSite As System.Windows.Forms.GroupBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents dgServiceSites As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpServiceSite = New System.Windows.Forms.GroupBox
        Me.dgServiceSites = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpServiceSite.SuspendLayout()
        CType(Me.dgServiceSites, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpServiceSite
        '
        Me.grpServiceSite.Controls.Add(Me.dgServiceSites)
        Me.grpServiceSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpServiceSite.Location = New System.Drawing.Point(8, 9)
        Me.grpServiceSite.Name = "grpServiceSite"
        Me.grpServiceSite.Size = New System.Drawing.Size(544, 216)
        Me.grpServiceSite.TabIndex = 0
        Me.grpServiceSite.TabStop = False
        '
        'dgServiceSites
        '
        Me.dgServiceSites.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgServiceSites.CaptionVisible = False
        Me.dgServiceSites.DataMember = ""
        Me.dgServiceSites.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgServiceSites.Location = New System.Drawing.Point(8, 16)
        Me.dgServiceSites.Mode = CType(0, WIC.Windows.Common.SelectionMode)
        Me.dgServiceSites.Name = "dgServiceSites"
        Me.dgServiceSites.ReadOnly = True
        Me.dgServiceSites.Size = New System.Drawing.Size(528, 192)
        Me.dgServiceSites.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(472, 240)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(384, 240)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 23)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "&Edit"
        '
        'frmClinics
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(568, 273)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.grpServiceSite)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\Clinic_Information_Maintenance_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClinics"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpServiceSite.ResumeLayout(False)
        CType(Me.dgServiceSites, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
