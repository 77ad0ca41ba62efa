Partial Class frmDataSyncHistory

#Region "Component Designer generated code"

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dgDataSyncHistory As WIC.Windows.Common.DataGrid
    Friend WithEvents grpDataSyncHistory As System.Windows.Forms.GroupBox
    Private components As System.ComponentModel.IContainer


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpDataSyncHistory = New System.Windows.Forms.GroupBox()
        Me.dgDataSyncHistory = New WIC.Windows.Common.DataGrid()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpDataSyncHistory.SuspendLayout()
        CType(Me.dgDataSyncHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDataSyncHistory
        '
        Me.grpDataSyncHistory.Controls.Add(Me.dgDataSyncHistory)
        Me.grpDataSyncHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDataSyncHistory.Location = New System.Drawing.Point(8, 9)
        Me.grpDataSyncHistory.Name = "grpDataSyncHistory"
        Me.grpDataSyncHistory.Size = New System.Drawing.Size(544, 216)
        Me.grpDataSyncHistory.TabIndex = 0
        Me.grpDataSyncHistory.TabStop = False
        '
        'dgDataSyncHistory
        '
        Me.dgDataSyncHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgDataSyncHistory.CaptionVisible = False
        Me.dgDataSyncHistory.DataMember = ""
        Me.dgDataSyncHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDataSyncHistory.Location = New System.Drawing.Point(8, 16)
        Me.dgDataSyncHistory.Mode = WIC.Windows.Common.SelectionMode.Single
        Me.dgDataSyncHistory.Name = "dgDataSyncHistory"
        Me.dgDataSyncHistory.ReadOnly = True
        Me.dgDataSyncHistory.Size = New System.Drawing.Size(528, 192)
        Me.dgDataSyncHistory.TabIndex = 1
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
        'frmDataSyncHistory
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(568, 273)
        Me.Controls.Add(Me.grpDataSyncHistory)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataSyncHistory"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpDataSyncHistory.ResumeLayout(False)
        CType(Me.dgDataSyncHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
