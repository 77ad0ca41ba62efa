Partial Class frmUpdateSoftware

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pbUpdate As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStep As System.Windows.Forms.Label
    Public WithEvents auUpdater As DRALENIA.BPDS.Updater.Updater

    Friend WithEvents Timer1 As System.Windows.Forms.Timer

#Region "Designer"
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pbUpdate = New System.Windows.Forms.ProgressBar()
        Me.lblStep = New System.Windows.Forms.Label()
        Me.auUpdater = New DRALENIA.BPDS.Updater.Updater(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.auUpdater, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbUpdate
        '
        Me.pbUpdate.Location = New System.Drawing.Point(8, 48)
        Me.pbUpdate.Name = "pbUpdate"
        Me.pbUpdate.Size = New System.Drawing.Size(336, 23)
        Me.pbUpdate.TabIndex = 0
        '
        'lblStep
        '
        Me.lblStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep.Location = New System.Drawing.Point(8, 16)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.Size = New System.Drawing.Size(336, 23)
        Me.lblStep.TabIndex = 1
        '
        'auUpdater
        '
        Me.auUpdater.ApplicationArea = Nothing
        Me.auUpdater.ApplicationFolder = "Wic"
        Me.auUpdater.ApplicationName = "WIC Application"
        Me.auUpdater.AssemblyUpdates = Nothing
        Me.auUpdater.DownloadSource = Nothing
        Me.auUpdater.FileUpdates = Nothing
        Me.auUpdater.Password = Nothing
        Me.auUpdater.Poller.AutoStart = False
        Me.auUpdater.Poller.InitialPollInterval = 1
        Me.auUpdater.Poller.PollInterval = 1
        Me.auUpdater.RestartAssemblyName = Nothing
        Me.auUpdater.RestartCommandLine = Nothing
        Me.auUpdater.ServerManifest = Nothing
        Me.auUpdater.Tracking = Nothing
        Me.auUpdater.UpdateUrl = ""
        Me.auUpdater.UserId = Nothing
        '
        'frmUpdateSoftware
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 80)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblStep)
        Me.Controls.Add(Me.pbUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateSoftware"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Software Updates"
        Me.TopMost = True
        CType(Me.auUpdater, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
