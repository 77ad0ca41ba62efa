Partial Class frmViewLog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

	Friend WithEvents txtEventLog As System.Windows.Forms.TextBox
	Friend WithEvents btnPrint As System.Windows.Forms.Button
	Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpEventLog As WIC.Windows.Common.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.
'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmViewLog))
        Me.txtEventLog = New System.Windows.Forms.TextBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpEventLog = New WIC.Windows.Common.GroupBox(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpEventLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtEventLog
        '
        Me.txtEventLog.BackColor = System.Drawing.SystemColors.Window
        Me.txtEventLog.Location = New System.Drawing.Point(8, 16)
        Me.txtEventLog.Multiline = True
        Me.txtEventLog.Name = "txtEventLog"
        Me.txtEventLog.ReadOnly = True
        Me.txtEventLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtEventLog.Size = New System.Drawing.Size(680, 440)
        Me.txtEventLog.TabIndex = 0
        Me.txtEventLog.Text = ""
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(544, 472)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(80, 23)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&Print"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(632, 472)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'grpEventLog
        '
        Me.grpEventLog.Controls.Add(Me.txtEventLog)
        Me.grpEventLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEventLog.Location = New System.Drawing.Point(8, 0)
        Me.grpEventLog.Name = "grpEventLog"
        Me.grpEventLog.Size = New System.Drawing.Size(696, 464)
        Me.grpEventLog.TabIndex = 3
        Me.grpEventLog.TabStop = False
        '
        'frmViewLog
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(712, 501)
        Me.Controls.Add(Me.grpEventLog)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Event_Log_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(Resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewLog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpEventLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
