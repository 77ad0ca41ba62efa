<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCountyCityByZip
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents btnDeleteCountyCityByZip As System.Windows.Forms.Button
    Friend WithEvents btnEditCountyCityByZip As System.Windows.Forms.Button
    Friend WithEvents btnAddCountyCityByZip As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnDeleteCountyCityByZip = New System.Windows.Forms.Button
        Me.btnEditCountyCityByZip = New System.Windows.Forms.Button
        Me.btnAddCountyCityByZip = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpZipCodes = New System.Windows.Forms.GroupBox
        Me.dgCountyCityByZipItems = New WIC.Windows.Common.DataGrid
        Me.grpZipCodes.SuspendLayout()
        CType(Me.dgCountyCityByZipItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDeleteCountyCityByZip
        '
        Me.btnDeleteCountyCityByZip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteCountyCityByZip.Location = New System.Drawing.Point(442, 464)
        Me.btnDeleteCountyCityByZip.Name = "btnDeleteCountyCityByZip"
        Me.btnDeleteCountyCityByZip.TabIndex = 6
        Me.btnDeleteCountyCityByZip.Text = "&Delete"
        '
        'btnEditCountyCityByZip
        '
        Me.btnEditCountyCityByZip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditCountyCityByZip.Location = New System.Drawing.Point(362, 464)
        Me.btnEditCountyCityByZip.Name = "btnEditCountyCityByZip"
        Me.btnEditCountyCityByZip.TabIndex = 5
        Me.btnEditCountyCityByZip.Text = "&Edit..."
        '
        'btnAddCountyCityByZip
        '
        Me.btnAddCountyCityByZip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddCountyCityByZip.Location = New System.Drawing.Point(282, 464)
        Me.btnAddCountyCityByZip.Name = "btnAddCountyCityByZip"
        Me.btnAddCountyCityByZip.TabIndex = 4
        Me.btnAddCountyCityByZip.Text = "&Add..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(522, 464)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'grpZipCodes
        '
        Me.grpZipCodes.Controls.Add(Me.dgCountyCityByZipItems)
        Me.grpZipCodes.Location = New System.Drawing.Point(8, 8)
        Me.grpZipCodes.Name = "grpZipCodes"
        Me.grpZipCodes.Size = New System.Drawing.Size(592, 440)
        Me.grpZipCodes.TabIndex = 8
        Me.grpZipCodes.TabStop = False
        Me.grpZipCodes.Text = "ZIP Codes"
        '
        'dgCountyCityByZipItems
        '
        Me.dgCountyCityByZipItems.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgCountyCityByZipItems.CaptionVisible = False
        Me.dgCountyCityByZipItems.DataMember = ""
        Me.dgCountyCityByZipItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgCountyCityByZipItems.Location = New System.Drawing.Point(10, 23)
        Me.dgCountyCityByZipItems.Mode = WIC.Windows.Common.SelectionMode.NormalSelection
        Me.dgCountyCityByZipItems.Name = "dgCountyCityByZipItems"
        Me.dgCountyCityByZipItems.Size = New System.Drawing.Size(568, 408)
        Me.dgCountyCityByZipItems.TabIndex = 1
        '
        'frmCountyCityByZip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(610, 496)
        Me.Controls.Add(Me.grpZipCodes)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteCountyCityByZip)
        Me.Controls.Add(Me.btnEditCountyCityByZip)
        Me.Controls.Add(Me.btnAddCountyCityByZip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Maintain_County_City_by_ZIP_Code_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCountyCityByZip"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpZipCodes.ResumeLayout(False)
        CType(Me.dgCountyCityByZipItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

    Friend WithEvents grpZipCodes As System.Windows.Forms.GroupBox
    Friend WithEvents dgCountyCityByZipItems As WIC.Windows.Common.DataGrid
End Class
