Partial Public Class frmEventLogList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Windows Form Designer generated code"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgEventLogs As WIC.Windows.Common.DataGrid
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpEventLogs As System.Windows.Forms.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgEventLogs = New WIC.Windows.Common.DataGrid
        Me.btnView = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpEventLogs = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgEventLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEventLogs.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgEventLogs
        '
        Me.dgEventLogs.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgEventLogs.CaptionVisible = False
        Me.dgEventLogs.DataMember = ""
        Me.dgEventLogs.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgEventLogs.Location = New System.Drawing.Point(8, 14)
        Me.dgEventLogs.Mode = WIC.Windows.Common.SelectionMode.FullPopulation
        Me.dgEventLogs.Name = "dgEventLogs"
        Me.dgEventLogs.ReadOnly = True
        Me.dgEventLogs.Size = New System.Drawing.Size(536, 206)
        Me.dgEventLogs.TabIndex = 0
        '
        'btnView
        '
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnView.Location = New System.Drawing.Point(400, 252)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 1
        Me.btnView.Text = "&View"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(481, 252)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'grpEventLogs
        '
        Me.grpEventLogs.Controls.Add(Me.dgEventLogs)
        Me.grpEventLogs.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEventLogs.Location = New System.Drawing.Point(8, 8)
        Me.grpEventLogs.Name = "grpEventLogs"
        Me.grpEventLogs.Size = New System.Drawing.Size(552, 228)
        Me.grpEventLogs.TabIndex = 0
        Me.grpEventLogs.TabStop = False
        '
        'frmEventLogList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(568, 282)
        Me.Controls.Add(Me.grpEventLogs)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\View_Event_Logs_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEventLogList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.dgEventLogs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEventLogs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
