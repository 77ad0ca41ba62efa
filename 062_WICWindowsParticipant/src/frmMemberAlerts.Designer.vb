<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberAlerts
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
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgAlerts As System.Windows.Forms.DataGridView
    Friend WithEvents txtDetailAlertText As System.Windows.Forms.TextBox
    Friend WithEvents grpAlerts As WIC.Windows.Common.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpAlerts = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgAlerts = New System.Windows.Forms.DataGridView
        Me.grpAlterText = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtDetailAlertText = New System.Windows.Forms.TextBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAlerts.SuspendLayout()
        CType(Me.dgAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAlterText.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAlerts
        '
        Me.grpAlerts.Controls.Add(Me.dgAlerts)
        Me.grpAlerts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlerts.Location = New System.Drawing.Point(8, 8)
        Me.grpAlerts.Name = "grpAlerts"
        Me.grpAlerts.Size = New System.Drawing.Size(520, 192)
        Me.grpAlerts.TabIndex = 0
        Me.grpAlerts.TabStop = False
        Me.grpAlerts.Text = "Alerts for Household"
        '
        'dgAlerts
        '
        Me.dgAlerts.AllowUserToAddRows = False
        Me.dgAlerts.AllowUserToDeleteRows = False
        Me.dgAlerts.AllowUserToOrderColumns = True
        Me.dgAlerts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgAlerts.Location = New System.Drawing.Point(8, 16)
        Me.dgAlerts.MultiSelect = False
        Me.dgAlerts.Name = "dgAlerts"
        Me.dgAlerts.ReadOnly = True
        Me.dgAlerts.RowHeadersVisible = False
        Me.dgAlerts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAlerts.Size = New System.Drawing.Size(504, 168)
        Me.dgAlerts.StandardTab = True
        Me.dgAlerts.TabIndex = 1
        '
        'grpAlterText
        '
        Me.grpAlterText.Controls.Add(Me.txtDetailAlertText)
        Me.grpAlterText.Controls.Add(Me.btnDelete)
        Me.grpAlterText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAlterText.Location = New System.Drawing.Point(8, 208)
        Me.grpAlterText.Name = "grpAlterText"
        Me.grpAlterText.Size = New System.Drawing.Size(520, 216)
        Me.grpAlterText.TabIndex = 1
        Me.grpAlterText.TabStop = False
        Me.grpAlterText.Text = "Text of Selected Alert"
        '
        'txtDetailAlertText
        '
        Me.txtDetailAlertText.BackColor = System.Drawing.SystemColors.Window
        Me.txtDetailAlertText.Location = New System.Drawing.Point(8, 16)
        Me.txtDetailAlertText.Multiline = True
        Me.txtDetailAlertText.Name = "txtDetailAlertText"
        Me.txtDetailAlertText.ReadOnly = True
        Me.txtDetailAlertText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDetailAlertText.Size = New System.Drawing.Size(504, 160)
        Me.txtDetailAlertText.TabIndex = 2
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(432, 184)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete Alert"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(456, 432)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        '
        'frmMemberAlerts
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(536, 461)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpAlterText)
        Me.Controls.Add(Me.grpAlerts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Display_Alerts_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMemberAlerts"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Alerts"
        Me.grpAlerts.ResumeLayout(False)
        CType(Me.dgAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAlterText.ResumeLayout(False)
        Me.grpAlterText.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpAlterText As WIC.Windows.Common.GroupBox
End Class
