<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocuments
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpFoodItems As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuFoodItems As System.Windows.Forms.MainMenu
    Friend WithEvents dgDocuments As WIC.Windows.Common.DataGrid

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpFoodItems = New System.Windows.Forms.GroupBox
        Me.dgDocuments = New WIC.Windows.Common.DataGrid
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.mnuFoodItems = New System.Windows.Forms.MainMenu
        Me.grpFoodItems.SuspendLayout()
        CType(Me.dgDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFoodItems
        '
        Me.grpFoodItems.Controls.Add(Me.dgDocuments)
        Me.grpFoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodItems.Location = New System.Drawing.Point(8, 8)
        Me.grpFoodItems.Name = "grpFoodItems"
        Me.grpFoodItems.Size = New System.Drawing.Size(424, 376)
        Me.grpFoodItems.TabIndex = 2
        Me.grpFoodItems.TabStop = False
        Me.grpFoodItems.Text = "Documents"
        '
        'dgDocuments
        '
        Me.dgDocuments.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgDocuments.CaptionVisible = False
        Me.dgDocuments.DataMember = ""
        Me.dgDocuments.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDocuments.Location = New System.Drawing.Point(8, 16)
        Me.dgDocuments.Mode = WIC.Windows.Common.SelectionMode.RequiresSelectionToEdit
        Me.dgDocuments.Name = "dgDocuments"
        Me.dgDocuments.Size = New System.Drawing.Size(408, 352)
        Me.dgDocuments.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(256, 400)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(352, 400)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmDocuments
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 430)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpFoodItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Menu = Me.mnuFoodItems
        Me.MinimizeBox = False
        Me.Name = "frmDocuments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documents"
        Me.grpFoodItems.ResumeLayout(False)
        CType(Me.dgDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
