<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgeCategories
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

    Friend WithEvents grpAgeCategories As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAgeCategory As System.Windows.Forms.Button
    Friend WithEvents btnEditAgeCategory As System.Windows.Forms.Button
    Friend WithEvents btnAddAgeCategory As System.Windows.Forms.Button
    Friend WithEvents dgAgeCategories As WIC.Windows.Common.DataGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpAgeCategories = New System.Windows.Forms.GroupBox
        Me.dgAgeCategories = New WIC.Windows.Common.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDeleteAgeCategory = New System.Windows.Forms.Button
        Me.btnEditAgeCategory = New System.Windows.Forms.Button
        Me.btnAddAgeCategory = New System.Windows.Forms.Button
        Me.grpAgeCategories.SuspendLayout()
        CType(Me.dgAgeCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAgeCategories
        '
        Me.grpAgeCategories.Controls.Add(Me.dgAgeCategories)
        Me.grpAgeCategories.Location = New System.Drawing.Point(8, 24)
        Me.grpAgeCategories.Name = "grpAgeCategories"
        Me.grpAgeCategories.Size = New System.Drawing.Size(488, 344)
        Me.grpAgeCategories.TabIndex = 0
        Me.grpAgeCategories.TabStop = False
        Me.grpAgeCategories.Text = "Food Prescription Age Categories"
        '
        'dgAgeCategories
        '
        Me.dgAgeCategories.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgAgeCategories.CaptionVisible = False
        Me.dgAgeCategories.DataMember = ""
        Me.dgAgeCategories.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAgeCategories.Location = New System.Drawing.Point(16, 24)
        Me.dgAgeCategories.Name = "dgAgeCategories"
        Me.dgAgeCategories.ReadOnly = True
        Me.dgAgeCategories.RowHeadersVisible = False
        Me.dgAgeCategories.Size = New System.Drawing.Size(459, 304)
        Me.dgAgeCategories.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(419, 384)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        '
        'btnDeleteAgeCategory
        '
        Me.btnDeleteAgeCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteAgeCategory.Location = New System.Drawing.Point(339, 384)
        Me.btnDeleteAgeCategory.Name = "btnDeleteAgeCategory"
        Me.btnDeleteAgeCategory.TabIndex = 10
        Me.btnDeleteAgeCategory.Text = "&Delete"
        '
        'btnEditAgeCategory
        '
        Me.btnEditAgeCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditAgeCategory.Location = New System.Drawing.Point(259, 384)
        Me.btnEditAgeCategory.Name = "btnEditAgeCategory"
        Me.btnEditAgeCategory.TabIndex = 9
        Me.btnEditAgeCategory.Text = "&Edit..."
        '
        'btnAddAgeCategory
        '
        Me.btnAddAgeCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddAgeCategory.Location = New System.Drawing.Point(179, 384)
        Me.btnAddAgeCategory.Name = "btnAddAgeCategory"
        Me.btnAddAgeCategory.TabIndex = 8
        Me.btnAddAgeCategory.Text = "&Add..."
        '
        'frmAgeCategories
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(506, 424)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteAgeCategory)
        Me.Controls.Add(Me.btnEditAgeCategory)
        Me.Controls.Add(Me.btnAddAgeCategory)
        Me.Controls.Add(Me.grpAgeCategories)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgeCategories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAgeCategories"
        Me.grpAgeCategories.ResumeLayout(False)
        CType(Me.dgAgeCategories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
