<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWholesalers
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
    Friend WithEvents grpPrimaryGroceryWholesalers As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgWholesaler As WIC.Windows.Common.DataGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpPrimaryGroceryWholesalers = New System.Windows.Forms.GroupBox
        Me.dgWholesaler = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpPrimaryGroceryWholesalers.SuspendLayout()
        CType(Me.dgWholesaler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpPrimaryGroceryWholesalers
        '
        Me.grpPrimaryGroceryWholesalers.Controls.Add(Me.dgWholesaler)
        Me.grpPrimaryGroceryWholesalers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPrimaryGroceryWholesalers.Location = New System.Drawing.Point(8, 4)
        Me.grpPrimaryGroceryWholesalers.Name = "grpPrimaryGroceryWholesalers"
        Me.grpPrimaryGroceryWholesalers.Size = New System.Drawing.Size(812, 224)
        Me.grpPrimaryGroceryWholesalers.TabIndex = 0
        Me.grpPrimaryGroceryWholesalers.TabStop = False
        '
        'dgWholesaler
        '
        Me.dgWholesaler.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgWholesaler.CaptionVisible = False
        Me.dgWholesaler.DataMember = ""
        Me.dgWholesaler.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgWholesaler.Location = New System.Drawing.Point(6, 16)
        Me.dgWholesaler.Mode = WIC.Windows.Common.SelectionMode.ExtActiveCell
        Me.dgWholesaler.Name = "dgWholesaler"
        Me.dgWholesaler.ReadOnly = True
        Me.dgWholesaler.Size = New System.Drawing.Size(798, 200)
        Me.dgWholesaler.TabIndex = 5
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(744, 244)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(664, 244)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(584, 244)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(500, 244)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'frmWholesalers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(826, 274)
        Me.Controls.Add(Me.grpPrimaryGroceryWholesalers)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWholesalers"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpPrimaryGroceryWholesalers.ResumeLayout(False)
        CType(Me.dgWholesaler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
