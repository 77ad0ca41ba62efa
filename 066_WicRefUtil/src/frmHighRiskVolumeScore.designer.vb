<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHighRiskVolumeScore
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpHighRiskVoulmeScore As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dgHighRiskVolumeScore As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpHighRiskVoulmeScore = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.dgHighRiskVolumeScore = New WIC.Windows.Common.DataGrid()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpHighRiskVoulmeScore.SuspendLayout()
        CType(Me.dgHighRiskVolumeScore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpHighRiskVoulmeScore
        '
        Me.grpHighRiskVoulmeScore.Controls.Add(Me.btnClose)
        Me.grpHighRiskVoulmeScore.Controls.Add(Me.btnDelete)
        Me.grpHighRiskVoulmeScore.Controls.Add(Me.btnEdit)
        Me.grpHighRiskVoulmeScore.Controls.Add(Me.btnAdd)
        Me.grpHighRiskVoulmeScore.Controls.Add(Me.dgHighRiskVolumeScore)
        Me.grpHighRiskVoulmeScore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHighRiskVoulmeScore.Location = New System.Drawing.Point(8, 0)
        Me.grpHighRiskVoulmeScore.Name = "grpHighRiskVoulmeScore"
        Me.grpHighRiskVoulmeScore.Size = New System.Drawing.Size(496, 380)
        Me.grpHighRiskVoulmeScore.TabIndex = 1
        Me.grpHighRiskVoulmeScore.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(405, 351)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(322, 351)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(241, 351)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit..."
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(160, 351)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add..."
        '
        'dgHighRiskVolumeScore
        '
        Me.dgHighRiskVolumeScore.AllowNavigation = False
        Me.dgHighRiskVolumeScore.AllowSorting = False
        Me.dgHighRiskVolumeScore.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgHighRiskVolumeScore.CaptionVisible = False
        Me.dgHighRiskVolumeScore.DataMember = ""
        Me.dgHighRiskVolumeScore.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHighRiskVolumeScore.Location = New System.Drawing.Point(7, 16)
        Me.dgHighRiskVolumeScore.Mode = WIC.Windows.Common.SelectionMode.FullRowSelect
        Me.dgHighRiskVolumeScore.Name = "dgHighRiskVolumeScore"
        Me.dgHighRiskVolumeScore.ReadOnly = True
        Me.dgHighRiskVolumeScore.RowHeadersVisible = False
        Me.dgHighRiskVolumeScore.Size = New System.Drawing.Size(481, 325)
        Me.dgHighRiskVolumeScore.TabIndex = 0
        '
        'frmHighRiskVolumeScore
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(506, 388)
        Me.Controls.Add(Me.grpHighRiskVoulmeScore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\High_Risk_Volume_Scores_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHighRiskVolumeScore"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "High Risk Volume Scores"
        Me.grpHighRiskVoulmeScore.ResumeLayout(False)
        CType(Me.dgHighRiskVolumeScore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
