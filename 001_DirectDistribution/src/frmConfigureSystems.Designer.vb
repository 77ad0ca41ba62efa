<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigureSystems
#Region "Windows Form Designer generated code "
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents grpPointOfSale As System.Windows.Forms.GroupBox
    Friend WithEvents lblAppID As System.Windows.Forms.Label
    Friend WithEvents txtAppID As System.Windows.Forms.TextBox
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents txtAppName As System.Windows.Forms.TextBox
    Friend WithEvents lblComputerName As System.Windows.Forms.Label
    Friend WithEvents txtComputerName As System.Windows.Forms.TextBox
    Friend WithEvents lblQuickBooksDataName As System.Windows.Forms.Label
    Friend WithEvents txtQuickBooksDataName As System.Windows.Forms.TextBox
    Friend WithEvents lblQuickBooksVersion As System.Windows.Forms.Label
    Friend WithEvents txtQuickBooksVersion As System.Windows.Forms.TextBox
    Friend WithEvents grpScale As System.Windows.Forms.GroupBox
    Friend WithEvents chkScaleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents lblScaleCommPort As System.Windows.Forms.Label
    Friend WithEvents txtScaleCommPort As System.Windows.Forms.TextBox
    Friend WithEvents lblScaleSettings As System.Windows.Forms.Label
    Friend WithEvents txtScaleSettings As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpPointOfSale = New System.Windows.Forms.GroupBox
        Me.lblAppID = New System.Windows.Forms.Label
        Me.txtAppID = New System.Windows.Forms.TextBox
        Me.lblAppName = New System.Windows.Forms.Label
        Me.txtAppName = New System.Windows.Forms.TextBox
        Me.lblComputerName = New System.Windows.Forms.Label
        Me.txtComputerName = New System.Windows.Forms.TextBox
        Me.lblQuickBooksDataName = New System.Windows.Forms.Label
        Me.txtQuickBooksDataName = New System.Windows.Forms.TextBox
        Me.lblQuickBooksVersion = New System.Windows.Forms.Label
        Me.txtQuickBooksVersion = New System.Windows.Forms.TextBox
        Me.grpScale = New System.Windows.Forms.GroupBox
        Me.chkScaleConnected = New System.Windows.Forms.CheckBox
        Me.lblScaleCommPort = New System.Windows.Forms.Label
        Me.txtScaleCommPort = New System.Windows.Forms.TextBox
        Me.lblScaleSettings = New System.Windows.Forms.Label
        Me.txtScaleSettings = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpPointOfSale.SuspendLayout()
        Me.grpScale.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAppID
        '
        Me.lblAppID.Location = New System.Drawing.Point(12, 27)
        Me.lblAppID.Name = "lblAppID"
        Me.lblAppID.Size = New System.Drawing.Size(110, 16)
        Me.lblAppID.Text = "Application ID:"
        '
        'txtAppID
        '
        Me.txtAppID.Location = New System.Drawing.Point(128, 24)
        Me.txtAppID.Name = "txtAppID"
        Me.txtAppID.Size = New System.Drawing.Size(200, 20)
        Me.txtAppID.TabIndex = 0
        '
        'lblAppName
        '
        Me.lblAppName.Location = New System.Drawing.Point(12, 55)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(110, 16)
        Me.lblAppName.Text = "Application Name:"
        '
        'txtAppName
        '
        Me.txtAppName.Location = New System.Drawing.Point(128, 52)
        Me.txtAppName.Name = "txtAppName"
        Me.txtAppName.Size = New System.Drawing.Size(200, 20)
        Me.txtAppName.TabIndex = 1
        '
        'lblComputerName
        '
        Me.lblComputerName.Location = New System.Drawing.Point(12, 83)
        Me.lblComputerName.Name = "lblComputerName"
        Me.lblComputerName.Size = New System.Drawing.Size(110, 16)
        Me.lblComputerName.Text = "Computer Name:"
        '
        'txtComputerName
        '
        Me.txtComputerName.Location = New System.Drawing.Point(128, 80)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.Size = New System.Drawing.Size(200, 20)
        Me.txtComputerName.TabIndex = 2
        '
        'lblQuickBooksDataName
        '
        Me.lblQuickBooksDataName.Location = New System.Drawing.Point(12, 111)
        Me.lblQuickBooksDataName.Name = "lblQuickBooksDataName"
        Me.lblQuickBooksDataName.Size = New System.Drawing.Size(110, 16)
        Me.lblQuickBooksDataName.Text = "Company Data:"
        '
        'txtQuickBooksDataName
        '
        Me.txtQuickBooksDataName.Location = New System.Drawing.Point(128, 108)
        Me.txtQuickBooksDataName.Name = "txtQuickBooksDataName"
        Me.txtQuickBooksDataName.Size = New System.Drawing.Size(200, 20)
        Me.txtQuickBooksDataName.TabIndex = 3
        '
        'lblQuickBooksVersion
        '
        Me.lblQuickBooksVersion.Location = New System.Drawing.Point(12, 139)
        Me.lblQuickBooksVersion.Name = "lblQuickBooksVersion"
        Me.lblQuickBooksVersion.Size = New System.Drawing.Size(110, 16)
        Me.lblQuickBooksVersion.Text = "Version:"
        '
        'txtQuickBooksVersion
        '
        Me.txtQuickBooksVersion.Location = New System.Drawing.Point(128, 136)
        Me.txtQuickBooksVersion.Name = "txtQuickBooksVersion"
        Me.txtQuickBooksVersion.Size = New System.Drawing.Size(200, 20)
        Me.txtQuickBooksVersion.TabIndex = 4
        '
        'grpPointOfSale
        '
        Me.grpPointOfSale.Controls.Add(Me.lblAppID)
        Me.grpPointOfSale.Controls.Add(Me.txtAppID)
        Me.grpPointOfSale.Controls.Add(Me.lblAppName)
        Me.grpPointOfSale.Controls.Add(Me.txtAppName)
        Me.grpPointOfSale.Controls.Add(Me.lblComputerName)
        Me.grpPointOfSale.Controls.Add(Me.txtComputerName)
        Me.grpPointOfSale.Controls.Add(Me.lblQuickBooksDataName)
        Me.grpPointOfSale.Controls.Add(Me.txtQuickBooksDataName)
        Me.grpPointOfSale.Controls.Add(Me.lblQuickBooksVersion)
        Me.grpPointOfSale.Controls.Add(Me.txtQuickBooksVersion)
        Me.grpPointOfSale.Location = New System.Drawing.Point(10, 8)
        Me.grpPointOfSale.Name = "grpPointOfSale"
        Me.grpPointOfSale.Size = New System.Drawing.Size(345, 164)
        Me.grpPointOfSale.TabIndex = 0
        Me.grpPointOfSale.TabStop = False
        Me.grpPointOfSale.Text = "Point of Sale"
        '
        'chkScaleConnected
        '
        Me.chkScaleConnected.Location = New System.Drawing.Point(12, 20)
        Me.chkScaleConnected.Name = "chkScaleConnected"
        Me.chkScaleConnected.Size = New System.Drawing.Size(200, 20)
        Me.chkScaleConnected.TabIndex = 0
        Me.chkScaleConnected.Text = "Scale connected"
        '
        'lblScaleCommPort
        '
        Me.lblScaleCommPort.Location = New System.Drawing.Point(12, 51)
        Me.lblScaleCommPort.Name = "lblScaleCommPort"
        Me.lblScaleCommPort.Size = New System.Drawing.Size(110, 16)
        Me.lblScaleCommPort.Text = "Port:"
        '
        'txtScaleCommPort
        '
        Me.txtScaleCommPort.Location = New System.Drawing.Point(128, 48)
        Me.txtScaleCommPort.Name = "txtScaleCommPort"
        Me.txtScaleCommPort.Size = New System.Drawing.Size(100, 20)
        Me.txtScaleCommPort.TabIndex = 1
        '
        'lblScaleSettings
        '
        Me.lblScaleSettings.Location = New System.Drawing.Point(12, 79)
        Me.lblScaleSettings.Name = "lblScaleSettings"
        Me.lblScaleSettings.Size = New System.Drawing.Size(110, 16)
        Me.lblScaleSettings.Text = "Settings:"
        '
        'txtScaleSettings
        '
        Me.txtScaleSettings.Location = New System.Drawing.Point(128, 76)
        Me.txtScaleSettings.Name = "txtScaleSettings"
        Me.txtScaleSettings.Size = New System.Drawing.Size(200, 20)
        Me.txtScaleSettings.TabIndex = 2
        '
        'grpScale
        '
        Me.grpScale.Controls.Add(Me.chkScaleConnected)
        Me.grpScale.Controls.Add(Me.lblScaleCommPort)
        Me.grpScale.Controls.Add(Me.txtScaleCommPort)
        Me.grpScale.Controls.Add(Me.lblScaleSettings)
        Me.grpScale.Controls.Add(Me.txtScaleSettings)
        Me.grpScale.Location = New System.Drawing.Point(10, 180)
        Me.grpScale.Name = "grpScale"
        Me.grpScale.Size = New System.Drawing.Size(345, 108)
        Me.grpScale.TabIndex = 1
        Me.grpScale.TabStop = False
        Me.grpScale.Text = "Scale"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(199, 298)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(280, 298)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmConfigureSystems
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(366, 332)
        Me.Controls.Add(Me.grpPointOfSale)
        Me.Controls.Add(Me.grpScale)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigureSystems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure Direct Distribution"
        Me.grpPointOfSale.ResumeLayout(False)
        Me.grpPointOfSale.PerformLayout()
        Me.grpScale.ResumeLayout(False)
        Me.grpScale.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
