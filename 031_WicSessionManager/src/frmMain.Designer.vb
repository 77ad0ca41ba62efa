Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents SessionTimer As System.Windows.Forms.Timer
    Friend WithEvents MIMETOTimer As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents niSessionManager As System.Windows.Forms.NotifyIcon
    Friend WithEvents cmSessionManager As System.Windows.Forms.ContextMenu
    Friend WithEvents miLogout As System.Windows.Forms.MenuItem
    Friend WithEvents miUpdateRefData As System.Windows.Forms.MenuItem
    Friend WithEvents miResetLRD As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.niSessionManager = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmSessionManager = New System.Windows.Forms.ContextMenu
        Me.miLogout = New System.Windows.Forms.MenuItem
        Me.miUpdateRefData = New System.Windows.Forms.MenuItem
        Me.miResetLRD = New System.Windows.Forms.MenuItem
        Me.SessionTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MIMETOTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'niSessionManager
        '
        Me.niSessionManager.ContextMenu = Me.cmSessionManager
        Me.niSessionManager.Text = "WicSessionManager"
        Me.niSessionManager.Visible = True
        '
        'cmSessionManager
        '
        Me.cmSessionManager.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miLogout, Me.miUpdateRefData, Me.miResetLRD})
        '
        'miLogout
        '
        Me.miLogout.Index = 0
        Me.miLogout.Text = "&Log off"
        '
        'miUpdateRefData
        '
        Me.miUpdateRefData.Index = 1
        Me.miUpdateRefData.Text = "&Update Local Reference Data"
        '
        'miResetLRD
        '
        Me.miResetLRD.Index = 2
        Me.miResetLRD.Text = "&Reset Local Reference Data"
        '
        'SessionTimer
        '
        Me.SessionTimer.Enabled = True
        Me.SessionTimer.Interval = 60000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(128, 0)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ResumeLayout(False)

    End Sub

End Class
