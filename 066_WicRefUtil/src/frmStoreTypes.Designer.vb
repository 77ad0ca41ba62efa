<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStoreTypes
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
    Friend WithEvents dgStoreTypes As WIC.Windows.Common.DataGrid
    Friend WithEvents btnDeleteStoreType As System.Windows.Forms.Button
    Friend WithEvents btnEditStoreType As System.Windows.Forms.Button
    Friend WithEvents btnAddStoreType As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgStoreTypes = New WIC.Windows.Common.DataGrid
        Me.btnDeleteStoreType = New System.Windows.Forms.Button
        Me.btnEditStoreType = New System.Windows.Forms.Button
        Me.btnAddStoreType = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgStoreTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgStoreTypes
        '
        Me.dgStoreTypes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgStoreTypes.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgStoreTypes.CaptionVisible = False
        Me.dgStoreTypes.DataMember = ""
        Me.dgStoreTypes.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgStoreTypes.Location = New System.Drawing.Point(12, 11)
        Me.dgStoreTypes.Mode = WIC.Windows.Common.SelectionMode.Row
        Me.dgStoreTypes.Name = "dgStoreTypes"
        Me.dgStoreTypes.ReadOnly = True
        Me.dgStoreTypes.Size = New System.Drawing.Size(485, 240)
        Me.dgStoreTypes.TabIndex = 0
        Me.dgStoreTypes.TabStop = False
        '
        'btnDeleteStoreType
        '
        Me.btnDeleteStoreType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteStoreType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteStoreType.Location = New System.Drawing.Point(343, 264)
        Me.btnDeleteStoreType.Name = "btnDeleteStoreType"
        Me.btnDeleteStoreType.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteStoreType.TabIndex = 3
        Me.btnDeleteStoreType.Text = "&Delete"
        '
        'btnEditStoreType
        '
        Me.btnEditStoreType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditStoreType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditStoreType.Location = New System.Drawing.Point(263, 264)
        Me.btnEditStoreType.Name = "btnEditStoreType"
        Me.btnEditStoreType.Size = New System.Drawing.Size(75, 23)
        Me.btnEditStoreType.TabIndex = 2
        Me.btnEditStoreType.Text = "&Edit..."
        '
        'btnAddStoreType
        '
        Me.btnAddStoreType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddStoreType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddStoreType.Location = New System.Drawing.Point(183, 264)
        Me.btnAddStoreType.Name = "btnAddStoreType"
        Me.btnAddStoreType.Size = New System.Drawing.Size(75, 23)
        Me.btnAddStoreType.TabIndex = 1
        Me.btnAddStoreType.Text = "&Add..."
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(423, 264)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'frmStoreTypes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(507, 296)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteStoreType)
        Me.Controls.Add(Me.btnEditStoreType)
        Me.Controls.Add(Me.btnAddStoreType)
        Me.Controls.Add(Me.dgStoreTypes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Store_Types_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStoreTypes"
        Me.HelpProvider1.SetShowHelp(Me, False)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgStoreTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
