<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateRefData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblGettingData As System.Windows.Forms.Label
    Friend WithEvents lblLoadingData As System.Windows.Forms.Label
    Friend WithEvents lblWritingFiles As System.Windows.Forms.Label
    Friend WithEvents tblLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlProgress As System.Windows.Forms.Panel
    Friend WithEvents lblSensitiveFiles As System.Windows.Forms.Label
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents lblSessionSettings As System.Windows.Forms.Label
    Friend WithEvents pgSessionSettings As System.Windows.Forms.ProgressBar
    Friend WithEvents pgLoadData As System.Windows.Forms.ProgressBar
    Friend WithEvents pgRefreshData As System.Windows.Forms.ProgressBar
    Friend WithEvents pgRemoveSensitiveFiles As System.Windows.Forms.ProgressBar
    Friend WithEvents pgVerifyFolder As System.Windows.Forms.ProgressBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblGettingData = New System.Windows.Forms.Label()
        Me.lblLoadingData = New System.Windows.Forms.Label()
        Me.lblWritingFiles = New System.Windows.Forms.Label()
        Me.tblLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSensitiveFiles = New System.Windows.Forms.Label()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.lblSessionSettings = New System.Windows.Forms.Label()
        Me.pnlProgress = New System.Windows.Forms.Panel()
        Me.pgSessionSettings = New System.Windows.Forms.ProgressBar()
        Me.pgVerifyFolder = New System.Windows.Forms.ProgressBar()
        Me.pgRemoveSensitiveFiles = New System.Windows.Forms.ProgressBar()
        Me.pgRefreshData = New System.Windows.Forms.ProgressBar()
        Me.pgLoadData = New System.Windows.Forms.ProgressBar()
        Me.tblLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbProgress
        '
        Me.pbProgress.Enabled = False
        Me.pbProgress.Location = New System.Drawing.Point(285, 128)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(276, 19)
        Me.pbProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbProgress.TabIndex = 0
        '
        'lblGettingData
        '
        Me.lblGettingData.Enabled = False
        Me.lblGettingData.Location = New System.Drawing.Point(3, 75)
        Me.lblGettingData.Name = "lblGettingData"
        Me.lblGettingData.Size = New System.Drawing.Size(276, 23)
        Me.lblGettingData.TabIndex = 1
        Me.lblGettingData.Text = "Refreshing data"
        Me.lblGettingData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLoadingData
        '
        Me.lblLoadingData.Enabled = False
        Me.lblLoadingData.Location = New System.Drawing.Point(3, 100)
        Me.lblLoadingData.Name = "lblLoadingData"
        Me.lblLoadingData.Size = New System.Drawing.Size(276, 23)
        Me.lblLoadingData.TabIndex = 2
        Me.lblLoadingData.Text = "Loading data to memory"
        Me.lblLoadingData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWritingFiles
        '
        Me.lblWritingFiles.Enabled = False
        Me.lblWritingFiles.Location = New System.Drawing.Point(3, 125)
        Me.lblWritingFiles.Name = "lblWritingFiles"
        Me.lblWritingFiles.Size = New System.Drawing.Size(276, 23)
        Me.lblWritingFiles.TabIndex = 4
        Me.lblWritingFiles.Text = "Writing files"
        Me.lblWritingFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tblLayout
        '
        Me.tblLayout.AutoSize = True
        Me.tblLayout.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblLayout.ColumnCount = 2
        Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tblLayout.Controls.Add(Me.pgLoadData, 1, 4)
        Me.tblLayout.Controls.Add(Me.pgRefreshData, 1, 3)
        Me.tblLayout.Controls.Add(Me.pgRemoveSensitiveFiles, 1, 2)
        Me.tblLayout.Controls.Add(Me.pgVerifyFolder, 1, 1)
        Me.tblLayout.Controls.Add(Me.pbProgress, 1, 5)
        Me.tblLayout.Controls.Add(Me.lblSensitiveFiles, 0, 2)
        Me.tblLayout.Controls.Add(Me.lblFolder, 0, 1)
        Me.tblLayout.Controls.Add(Me.lblSessionSettings, 0, 0)
        Me.tblLayout.Controls.Add(Me.pnlProgress, 0, 6)
        Me.tblLayout.Controls.Add(Me.lblGettingData, 0, 3)
        Me.tblLayout.Controls.Add(Me.lblLoadingData, 0, 4)
        Me.tblLayout.Controls.Add(Me.lblWritingFiles, 0, 5)
        Me.tblLayout.Controls.Add(Me.pgSessionSettings, 1, 0)
        Me.tblLayout.Location = New System.Drawing.Point(12, 12)
        Me.tblLayout.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.tblLayout.Name = "tblLayout"
        Me.tblLayout.RowCount = 7
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblLayout.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblLayout.Size = New System.Drawing.Size(564, 156)
        Me.tblLayout.TabIndex = 6
        '
        'lblSensitiveFiles
        '
        Me.lblSensitiveFiles.Enabled = False
        Me.lblSensitiveFiles.Location = New System.Drawing.Point(3, 50)
        Me.lblSensitiveFiles.Name = "lblSensitiveFiles"
        Me.lblSensitiveFiles.Size = New System.Drawing.Size(276, 23)
        Me.lblSensitiveFiles.TabIndex = 7
        Me.lblSensitiveFiles.Text = "Removing sensitive files"
        Me.lblSensitiveFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFolder
        '
        Me.lblFolder.Enabled = False
        Me.lblFolder.Location = New System.Drawing.Point(3, 25)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(276, 23)
        Me.lblFolder.TabIndex = 7
        Me.lblFolder.Text = "Verifying destination folder"
        Me.lblFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSessionSettings
        '
        Me.lblSessionSettings.Enabled = False
        Me.lblSessionSettings.Location = New System.Drawing.Point(3, 0)
        Me.lblSessionSettings.Name = "lblSessionSettings"
        Me.lblSessionSettings.Size = New System.Drawing.Size(276, 23)
        Me.lblSessionSettings.TabIndex = 7
        Me.lblSessionSettings.Text = "Loading session settings"
        Me.lblSessionSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlProgress
        '
        Me.pnlProgress.AutoSize = True
        Me.pnlProgress.Location = New System.Drawing.Point(3, 153)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(0, 0)
        Me.pnlProgress.TabIndex = 7
        Me.pnlProgress.Visible = False
        '
        'pgSessionSettings
        '
        Me.pgSessionSettings.Location = New System.Drawing.Point(285, 3)
        Me.pgSessionSettings.Name = "pgSessionSettings"
        Me.pgSessionSettings.Size = New System.Drawing.Size(276, 14)
        Me.pgSessionSettings.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgSessionSettings.TabIndex = 8
        '
        'pgVerifyFolder
        '
        Me.pgVerifyFolder.Location = New System.Drawing.Point(285, 28)
        Me.pgVerifyFolder.Name = "pgVerifyFolder"
        Me.pgVerifyFolder.Size = New System.Drawing.Size(276, 14)
        Me.pgVerifyFolder.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgVerifyFolder.TabIndex = 9
        '
        'pgRemoveSensitiveFiles
        '
        Me.pgRemoveSensitiveFiles.Location = New System.Drawing.Point(285, 53)
        Me.pgRemoveSensitiveFiles.Name = "pgRemoveSensitiveFiles"
        Me.pgRemoveSensitiveFiles.Size = New System.Drawing.Size(276, 14)
        Me.pgRemoveSensitiveFiles.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgRemoveSensitiveFiles.TabIndex = 10
        '
        'pgRefreshData
        '
        Me.pgRefreshData.Location = New System.Drawing.Point(285, 78)
        Me.pgRefreshData.Name = "pgRefreshData"
        Me.pgRefreshData.Size = New System.Drawing.Size(276, 14)
        Me.pgRefreshData.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgRefreshData.TabIndex = 11
        '
        'pgLoadData
        '
        Me.pgLoadData.Location = New System.Drawing.Point(285, 103)
        Me.pgLoadData.Name = "pgLoadData"
        Me.pgLoadData.Size = New System.Drawing.Size(276, 14)
        Me.pgLoadData.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgLoadData.TabIndex = 12
        '
        'frmUpdateRefData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(594, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.tblLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateRefData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Application Startup Progress"
        Me.tblLayout.ResumeLayout(False)
        Me.tblLayout.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
