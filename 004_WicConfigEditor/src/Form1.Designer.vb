Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.miFileOpen = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.miFileSave = New System.Windows.Forms.MenuItem()
        Me.miFileSaveAs = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.miFileExit = New System.Windows.Forms.MenuItem()
        Me.txtLocalDataPath = New System.Windows.Forms.TextBox()
        Me.btnLocalDataPath = New System.Windows.Forms.Button()
        Me.dtpLocRefUpdate = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboDbServer = New System.Windows.Forms.ComboBox()
        Me.cboDbName = New System.Windows.Forms.ComboBox()
        Me.cboWebServicesURL = New System.Windows.Forms.ComboBox()
        Me.grpSettingsDatabase = New System.Windows.Forms.GroupBox()
        Me.txtDBUserID = New System.Windows.Forms.TextBox()
        Me.txtDBPassword = New System.Windows.Forms.TextBox()
        Me.lblDatabaseSettings = New System.Windows.Forms.Label()
        Me.rbOffline = New System.Windows.Forms.RadioButton()
        Me.rbOnline = New System.Windows.Forms.RadioButton()
        Me.rbConfigClient = New System.Windows.Forms.RadioButton()
        Me.rbConfigServer = New System.Windows.Forms.RadioButton()
        Me.chkEnableAutoUpdates = New System.Windows.Forms.CheckBox()
        Me.grpSettingsClient = New System.Windows.Forms.GroupBox()
        Me.txtTimeOut = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboWebServicesProxy = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkIsOfflineCapable = New System.Windows.Forms.CheckBox()
        Me.grpSettingsDatabase.SuspendLayout()
        Me.grpSettingsClient.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Database Server"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Database Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(28, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Database User Id"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 23)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Database Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 23)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Web Services URL"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFileOpen, Me.MenuItem7, Me.miFileSave, Me.miFileSaveAs, Me.MenuItem6, Me.miFileExit})
        Me.MenuItem1.Text = "File"
        '
        'miFileOpen
        '
        Me.miFileOpen.Index = 0
        Me.miFileOpen.Text = "&Open..."
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'miFileSave
        '
        Me.miFileSave.Index = 2
        Me.miFileSave.Text = "&Save"
        '
        'miFileSaveAs
        '
        Me.miFileSaveAs.Index = 3
        Me.miFileSaveAs.Text = "Save &As..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'miFileExit
        '
        Me.miFileExit.Index = 5
        Me.miFileExit.Text = "E&xit"
        '
        'txtLocalDataPath
        '
        Me.txtLocalDataPath.Location = New System.Drawing.Point(136, 154)
        Me.txtLocalDataPath.Name = "txtLocalDataPath"
        Me.txtLocalDataPath.Size = New System.Drawing.Size(296, 20)
        Me.txtLocalDataPath.TabIndex = 5
        '
        'btnLocalDataPath
        '
        Me.btnLocalDataPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLocalDataPath.Location = New System.Drawing.Point(432, 154)
        Me.btnLocalDataPath.Name = "btnLocalDataPath"
        Me.btnLocalDataPath.Size = New System.Drawing.Size(24, 23)
        Me.btnLocalDataPath.TabIndex = 6
        Me.btnLocalDataPath.Text = "..."
        '
        'dtpLocRefUpdate
        '
        Me.dtpLocRefUpdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpLocRefUpdate.Location = New System.Drawing.Point(136, 186)
        Me.dtpLocRefUpdate.Name = "dtpLocRefUpdate"
        Me.dtpLocRefUpdate.Size = New System.Drawing.Size(96, 20)
        Me.dtpLocRefUpdate.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 154)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 23)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Local Data Path"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 23)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Last Local Ref Update"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDbServer
        '
        Me.cboDbServer.Location = New System.Drawing.Point(136, 72)
        Me.cboDbServer.Name = "cboDbServer"
        Me.cboDbServer.Size = New System.Drawing.Size(328, 21)
        Me.cboDbServer.TabIndex = 0
        '
        'cboDbName
        '
        Me.cboDbName.Location = New System.Drawing.Point(136, 104)
        Me.cboDbName.Name = "cboDbName"
        Me.cboDbName.Size = New System.Drawing.Size(328, 21)
        Me.cboDbName.TabIndex = 1
        '
        'cboWebServicesURL
        '
        Me.cboWebServicesURL.Location = New System.Drawing.Point(136, 16)
        Me.cboWebServicesURL.Name = "cboWebServicesURL"
        Me.cboWebServicesURL.Size = New System.Drawing.Size(328, 21)
        Me.cboWebServicesURL.TabIndex = 1
        '
        'grpSettingsDatabase
        '
        Me.grpSettingsDatabase.Controls.Add(Me.txtDBUserID)
        Me.grpSettingsDatabase.Controls.Add(Me.txtDBPassword)
        Me.grpSettingsDatabase.Controls.Add(Me.lblDatabaseSettings)
        Me.grpSettingsDatabase.Controls.Add(Me.cboDbName)
        Me.grpSettingsDatabase.Controls.Add(Me.Label2)
        Me.grpSettingsDatabase.Controls.Add(Me.Label1)
        Me.grpSettingsDatabase.Controls.Add(Me.Label4)
        Me.grpSettingsDatabase.Controls.Add(Me.Label3)
        Me.grpSettingsDatabase.Controls.Add(Me.cboDbServer)
        Me.grpSettingsDatabase.Location = New System.Drawing.Point(16, 294)
        Me.grpSettingsDatabase.Name = "grpSettingsDatabase"
        Me.grpSettingsDatabase.Size = New System.Drawing.Size(488, 194)
        Me.grpSettingsDatabase.TabIndex = 2
        Me.grpSettingsDatabase.TabStop = False
        Me.grpSettingsDatabase.Text = "Database Settings"
        '
        'txtDBUserID
        '
        Me.txtDBUserID.Location = New System.Drawing.Point(136, 136)
        Me.txtDBUserID.Name = "txtDBUserID"
        Me.txtDBUserID.Size = New System.Drawing.Size(328, 20)
        Me.txtDBUserID.TabIndex = 2
        Me.txtDBUserID.UseSystemPasswordChar = False
        '
        'txtDBPassword
        '
        Me.txtDBPassword.Location = New System.Drawing.Point(136, 167)
        Me.txtDBPassword.Name = "txtDBPassword"
        Me.txtDBPassword.Size = New System.Drawing.Size(328, 20)
        Me.txtDBPassword.TabIndex = 3
        Me.txtDBPassword.UseSystemPasswordChar = True
        '
        'lblDatabaseSettings
        '
        Me.lblDatabaseSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblDatabaseSettings.Location = New System.Drawing.Point(16, 24)
        Me.lblDatabaseSettings.Name = "lblDatabaseSettings"
        Me.lblDatabaseSettings.Size = New System.Drawing.Size(464, 40)
        Me.lblDatabaseSettings.TabIndex = 20
        Me.lblDatabaseSettings.Text = "The following settings are used to designate the database to be used by the clien" & _
            "t software while operating in offline mode"
        '
        'rbOffline
        '
        Me.rbOffline.Enabled = False
        Me.rbOffline.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbOffline.Location = New System.Drawing.Point(232, 122)
        Me.rbOffline.Name = "rbOffline"
        Me.rbOffline.Size = New System.Drawing.Size(64, 24)
        Me.rbOffline.TabIndex = 22
        Me.rbOffline.Text = "Offline"
        '
        'rbOnline
        '
        Me.rbOnline.Checked = True
        Me.rbOnline.Enabled = False
        Me.rbOnline.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbOnline.Location = New System.Drawing.Point(160, 122)
        Me.rbOnline.Name = "rbOnline"
        Me.rbOnline.Size = New System.Drawing.Size(56, 24)
        Me.rbOnline.TabIndex = 21
        Me.rbOnline.TabStop = True
        Me.rbOnline.Text = "Online"
        '
        'rbConfigClient
        '
        Me.rbConfigClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbConfigClient.Location = New System.Drawing.Point(16, 8)
        Me.rbConfigClient.Name = "rbConfigClient"
        Me.rbConfigClient.Size = New System.Drawing.Size(152, 24)
        Me.rbConfigClient.TabIndex = 23
        Me.rbConfigClient.Text = "Client Configuration File"
        '
        'rbConfigServer
        '
        Me.rbConfigServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbConfigServer.Location = New System.Drawing.Point(184, 8)
        Me.rbConfigServer.Name = "rbConfigServer"
        Me.rbConfigServer.Size = New System.Drawing.Size(152, 24)
        Me.rbConfigServer.TabIndex = 24
        Me.rbConfigServer.Text = "Server Configuration File"
        '
        'chkEnableAutoUpdates
        '
        Me.chkEnableAutoUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableAutoUpdates.Location = New System.Drawing.Point(136, 96)
        Me.chkEnableAutoUpdates.Name = "chkEnableAutoUpdates"
        Me.chkEnableAutoUpdates.Size = New System.Drawing.Size(208, 24)
        Me.chkEnableAutoUpdates.TabIndex = 4
        Me.chkEnableAutoUpdates.Text = "Enable Automatic Software Updates"
        '
        'grpSettingsClient
        '
        Me.grpSettingsClient.Controls.Add(Me.txtTimeOut)
        Me.grpSettingsClient.Controls.Add(Me.Label9)
        Me.grpSettingsClient.Controls.Add(Me.cboWebServicesProxy)
        Me.grpSettingsClient.Controls.Add(Me.Label8)
        Me.grpSettingsClient.Controls.Add(Me.cboWebServicesURL)
        Me.grpSettingsClient.Controls.Add(Me.Label5)
        Me.grpSettingsClient.Controls.Add(Me.chkEnableAutoUpdates)
        Me.grpSettingsClient.Controls.Add(Me.rbOnline)
        Me.grpSettingsClient.Controls.Add(Me.rbOffline)
        Me.grpSettingsClient.Controls.Add(Me.Label7)
        Me.grpSettingsClient.Controls.Add(Me.txtLocalDataPath)
        Me.grpSettingsClient.Controls.Add(Me.dtpLocRefUpdate)
        Me.grpSettingsClient.Controls.Add(Me.Label6)
        Me.grpSettingsClient.Controls.Add(Me.btnLocalDataPath)
        Me.grpSettingsClient.Location = New System.Drawing.Point(16, 40)
        Me.grpSettingsClient.Name = "grpSettingsClient"
        Me.grpSettingsClient.Size = New System.Drawing.Size(488, 214)
        Me.grpSettingsClient.TabIndex = 0
        Me.grpSettingsClient.TabStop = False
        Me.grpSettingsClient.Text = "Client Settings"
        '
        'txtTimeOut
        '
        Me.txtTimeOut.Location = New System.Drawing.Point(136, 64)
        Me.txtTimeOut.Name = "txtTimeOut"
        Me.txtTimeOut.Size = New System.Drawing.Size(100, 20)
        Me.txtTimeOut.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Web Services Timeout"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWebServicesProxy
        '
        Me.cboWebServicesProxy.Location = New System.Drawing.Point(136, 40)
        Me.cboWebServicesProxy.Name = "cboWebServicesProxy"
        Me.cboWebServicesProxy.Size = New System.Drawing.Size(328, 21)
        Me.cboWebServicesProxy.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 23)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Web Services Proxy"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIsOfflineCapable
        '
        Me.chkIsOfflineCapable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIsOfflineCapable.Location = New System.Drawing.Point(16, 264)
        Me.chkIsOfflineCapable.Name = "chkIsOfflineCapable"
        Me.chkIsOfflineCapable.Size = New System.Drawing.Size(208, 24)
        Me.chkIsOfflineCapable.TabIndex = 1
        Me.chkIsOfflineCapable.Text = "Client is capable of offline operation"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 500)
        Me.Controls.Add(Me.chkIsOfflineCapable)
        Me.Controls.Add(Me.grpSettingsClient)
        Me.Controls.Add(Me.rbConfigServer)
        Me.Controls.Add(Me.rbConfigClient)
        Me.Controls.Add(Me.grpSettingsDatabase)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "WCE"
        Me.grpSettingsDatabase.ResumeLayout(False)
        Me.grpSettingsDatabase.PerformLayout()
        Me.grpSettingsClient.ResumeLayout(False)
        Me.grpSettingsClient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents txtLocalDataPath As System.Windows.Forms.TextBox
    Friend WithEvents btnLocalDataPath As System.Windows.Forms.Button
    Friend WithEvents miFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents miFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents miFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents dtpLocRefUpdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboDbServer As System.Windows.Forms.ComboBox
    Friend WithEvents cboDbName As System.Windows.Forms.ComboBox
    Friend WithEvents cboWebServicesURL As System.Windows.Forms.ComboBox
    Friend WithEvents rbOnline As System.Windows.Forms.RadioButton
    Friend WithEvents rbOffline As System.Windows.Forms.RadioButton
    Friend WithEvents miFileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents rbConfigClient As System.Windows.Forms.RadioButton
    Friend WithEvents rbConfigServer As System.Windows.Forms.RadioButton
    Friend WithEvents lblDatabaseSettings As System.Windows.Forms.Label
    Friend WithEvents chkEnableAutoUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents grpSettingsDatabase As System.Windows.Forms.GroupBox
    Friend WithEvents grpSettingsClient As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboWebServicesProxy As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents chkIsOfflineCapable As System.Windows.Forms.CheckBox
    Friend WithEvents txtDBPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtDBUserID As System.Windows.Forms.TextBox

End Class
