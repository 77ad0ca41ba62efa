<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBFContactTopics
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
    Friend WithEvents btnDeleteBFContactTopic As System.Windows.Forms.Button
    Friend WithEvents btnEditBFContactTopic As System.Windows.Forms.Button
    Friend WithEvents btnAddBFContactTopic As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgBFContactTopics As WIC.Windows.Common.DataGrid
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDeleteBFContactTopic = New System.Windows.Forms.Button
        Me.btnEditBFContactTopic = New System.Windows.Forms.Button
        Me.btnAddBFContactTopic = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.dgBFContactTopics = New WIC.Windows.Common.DataGrid
        CType(Me.dgBFContactTopics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDeleteBFContactTopic
        '
        Me.btnDeleteBFContactTopic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteBFContactTopic.Location = New System.Drawing.Point(245, 330)
        Me.btnDeleteBFContactTopic.Name = "btnDeleteBFContactTopic"
        Me.btnDeleteBFContactTopic.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteBFContactTopic.TabIndex = 6
        Me.btnDeleteBFContactTopic.Text = "&Delete"
        '
        'btnEditBFContactTopic
        '
        Me.btnEditBFContactTopic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditBFContactTopic.Location = New System.Drawing.Point(165, 330)
        Me.btnEditBFContactTopic.Name = "btnEditBFContactTopic"
        Me.btnEditBFContactTopic.Size = New System.Drawing.Size(75, 23)
        Me.btnEditBFContactTopic.TabIndex = 5
        Me.btnEditBFContactTopic.Text = "&Edit..."
        '
        'btnAddBFContactTopic
        '
        Me.btnAddBFContactTopic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddBFContactTopic.Location = New System.Drawing.Point(85, 330)
        Me.btnAddBFContactTopic.Name = "btnAddBFContactTopic"
        Me.btnAddBFContactTopic.Size = New System.Drawing.Size(75, 23)
        Me.btnAddBFContactTopic.TabIndex = 4
        Me.btnAddBFContactTopic.Text = "&Add..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(325, 330)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'dgBFContactTopics
        '
        Me.dgBFContactTopics.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgBFContactTopics.CaptionVisible = False
        Me.dgBFContactTopics.DataMember = ""
        Me.dgBFContactTopics.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgBFContactTopics.Location = New System.Drawing.Point(10, 12)
        Me.dgBFContactTopics.Mode = WIC.Windows.Common.SelectionMode.Client
        Me.dgBFContactTopics.Name = "dgBFContactTopics"
        Me.dgBFContactTopics.ReadOnly = True
        Me.dgBFContactTopics.Size = New System.Drawing.Size(390, 312)
        Me.dgBFContactTopics.TabIndex = 8
        '
        'frmBFContactTopics
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(413, 367)
        Me.Controls.Add(Me.dgBFContactTopics)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteBFContactTopic)
        Me.Controls.Add(Me.btnEditBFContactTopic)
        Me.Controls.Add(Me.btnAddBFContactTopic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Breastfeeding_Peer_Counselor_Discussion_Topics_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBFContactTopics"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgBFContactTopics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
