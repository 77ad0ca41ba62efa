Namespace WIC.Windows.Calendar
Partial Class frmPrevClasses
#Region " Windows Form Designer generated code "

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents dgScheduleList As WIC.Windows.Common.DataGrid
	Friend WithEvents grpScheduleList As System.Windows.Forms.GroupBox
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpScheduleList = New System.Windows.Forms.GroupBox
        Me.dgScheduleList = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpScheduleList.SuspendLayout()
        CType(Me.dgScheduleList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(416, 278)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(504, 278)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'grpScheduleList
        '
        Me.grpScheduleList.Controls.Add(Me.dgScheduleList)
        Me.grpScheduleList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduleList.Location = New System.Drawing.Point(6, 5)
        Me.grpScheduleList.Name = "grpScheduleList"
        Me.grpScheduleList.Size = New System.Drawing.Size(580, 265)
        Me.grpScheduleList.TabIndex = 7
        Me.grpScheduleList.TabStop = False
        Me.grpScheduleList.Text = "Previously Scheduled Classes for other Household"
        '
        'dgScheduleList
        '
        Me.dgScheduleList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgScheduleList.CaptionVisible = False
        Me.dgScheduleList.DataMember = ""
        Me.dgScheduleList.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgScheduleList.Location = New System.Drawing.Point(8, 16)
        Me.dgScheduleList.Name = "dgScheduleList"
        Me.dgScheduleList.Size = New System.Drawing.Size(568, 240)
        Me.dgScheduleList.TabIndex = 1
        '
        'frmPrevClasses
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 310)
        Me.Controls.Add(Me.grpScheduleList)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Previously_Scheduled_Classes_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrevClasses"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPrevClasses"
        Me.grpScheduleList.ResumeLayout(False)
        CType(Me.dgScheduleList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
