Option Strict Off
Option Explicit On
Partial Class frmEducationTopics
	Inherits DRALENIA.BPDS.Windows.Forms.Form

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

	Friend WithEvents dgEducationTopics As WIC.Windows.Common.DataGrid
	Friend WithEvents btnDeleteEducationTopic As System.Windows.Forms.Button
	Friend WithEvents btnEditEducationTopic As System.Windows.Forms.Button
	Friend WithEvents btnAddEducationTopic As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgEducationTopics = New WIC.Windows.Common.DataGrid
        Me.btnDeleteEducationTopic = New System.Windows.Forms.Button
        Me.btnEditEducationTopic = New System.Windows.Forms.Button
        Me.btnAddEducationTopic = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgEducationTopics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgEducationTopics
        '
        Me.dgEducationTopics.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgEducationTopics.CaptionVisible = False
        Me.dgEducationTopics.DataMember = ""
        Me.dgEducationTopics.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgEducationTopics.Location = New System.Drawing.Point(8, 40)
        Me.dgEducationTopics.Mode = WIC.Windows.Common.SelectionMode.FirstColumn
        Me.dgEducationTopics.Name = "dgEducationTopics"
        Me.dgEducationTopics.Size = New System.Drawing.Size(568, 408)
        Me.dgEducationTopics.TabIndex = 0
        '
        'btnDeleteEducationTopic
        '
        Me.btnDeleteEducationTopic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteEducationTopic.Location = New System.Drawing.Point(416, 464)
        Me.btnDeleteEducationTopic.Name = "btnDeleteEducationTopic"
        Me.btnDeleteEducationTopic.TabIndex = 6
        Me.btnDeleteEducationTopic.Text = "&Delete"
        '
        'btnEditEducationTopic
        '
        Me.btnEditEducationTopic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditEducationTopic.Location = New System.Drawing.Point(336, 464)
        Me.btnEditEducationTopic.Name = "btnEditEducationTopic"
        Me.btnEditEducationTopic.TabIndex = 5
        Me.btnEditEducationTopic.Text = "&Edit..."
        '
        'btnAddEducationTopic
        '
        Me.btnAddEducationTopic.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddEducationTopic.Location = New System.Drawing.Point(256, 464)
        Me.btnAddEducationTopic.Name = "btnAddEducationTopic"
        Me.btnAddEducationTopic.TabIndex = 4
        Me.btnAddEducationTopic.Text = "&Add..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(496, 464)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'frmEducationTopics
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(584, 510)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDeleteEducationTopic)
        Me.Controls.Add(Me.btnEditEducationTopic)
        Me.Controls.Add(Me.btnAddEducationTopic)
        Me.Controls.Add(Me.dgEducationTopics)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Education_Topics_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEducationTopics"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.dgEducationTopics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
