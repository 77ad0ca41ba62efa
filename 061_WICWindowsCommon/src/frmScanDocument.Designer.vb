Imports DRALENIA.BPDS.Windows.Forms

Partial Class frmScanDocument
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            Try
                ChangeToState(EZTwainManager.TwainDeviceState.None)
            Catch ex As Exception
            End Try

            Try
                DocumentPath = Nothing
            Catch ex As Exception
            End Try

            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents btnOK As ButtonControl
    Public WithEvents btnCancel As ButtonControl
    Public WithEvents grpScanQuality As GroupBoxControl
    Public WithEvents rdoHandwrittenQuality As RadioButtonControl
    Public WithEvents rdoDraftQuality As RadioButtonControl
    Public WithEvents rdoImageQuality As RadioButtonControl
    Public WithEvents rdoPrintQuality As RadioButtonControl
    Public WithEvents grpScanLocation As GroupBoxControl
    Public WithEvents rdoGrayScaleQuality As RadioButtonControl
    Public WithEvents rdoScanFromTray As RadioButtonControl
    Public WithEvents rdoScanFromFeeder As RadioButtonControl
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpScanQuality = New WIC.Windows.Common.GroupBoxControl
        Me.rdoGrayScaleQuality = New WIC.Windows.Common.RadioButtonControl
        Me.rdoPrintQuality = New WIC.Windows.Common.RadioButtonControl
        Me.rdoImageQuality = New WIC.Windows.Common.RadioButtonControl
        Me.rdoHandwrittenQuality = New WIC.Windows.Common.RadioButtonControl
        Me.rdoDraftQuality = New WIC.Windows.Common.RadioButtonControl
        Me.grpScanLocation = New WIC.Windows.Common.GroupBoxControl
        Me.rdoScanFromFeeder = New WIC.Windows.Common.RadioButtonControl
        Me.rdoScanFromTray = New WIC.Windows.Common.RadioButtonControl
        Me.grpScanQuality.SuspendLayout()
        Me.grpScanLocation.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(136, 298)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(224, 298)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'grpScanQuality
        '
        Me.grpScanQuality.Controls.Add(Me.rdoGrayScaleQuality)
        Me.grpScanQuality.Controls.Add(Me.rdoPrintQuality)
        Me.grpScanQuality.Controls.Add(Me.rdoImageQuality)
        Me.grpScanQuality.Controls.Add(Me.rdoHandwrittenQuality)
        Me.grpScanQuality.Controls.Add(Me.rdoDraftQuality)
        Me.grpScanQuality.Location = New System.Drawing.Point(14, 13)
        Me.grpScanQuality.Name = "grpScanQuality"
        Me.grpScanQuality.Size = New System.Drawing.Size(285, 164)
        Me.grpScanQuality.TabIndex = 1
        Me.grpScanQuality.TabStop = False
        Me.grpScanQuality.Text = "Scan Quality"
        '
        'rdoGrayScaleQuality
        '
        Me.rdoGrayScaleQuality.AutoSize = True
        Me.rdoGrayScaleQuality.Location = New System.Drawing.Point(23, 106)
        Me.rdoGrayScaleQuality.Name = "rdoGrayScaleQuality"
        Me.rdoGrayScaleQuality.Size = New System.Drawing.Size(189, 17)
        Me.rdoGrayScaleQuality.TabIndex = 4
        Me.rdoGrayScaleQuality.TabStop = True
        Me.rdoGrayScaleQuality.Text = "Document with Images (Grayscale)"
        Me.rdoGrayScaleQuality.UseVisualStyleBackColor = True
        '
        'rdoPrintQuality
        '
        Me.rdoPrintQuality.AutoSize = True
        Me.rdoPrintQuality.Location = New System.Drawing.Point(23, 50)
        Me.rdoPrintQuality.Name = "rdoPrintQuality"
        Me.rdoPrintQuality.Size = New System.Drawing.Size(218, 17)
        Me.rdoPrintQuality.TabIndex = 2
        Me.rdoPrintQuality.Text = "Monochrome Document with Small Fonts"
        Me.rdoPrintQuality.UseVisualStyleBackColor = True
        '
        'rdoImageQuality
        '
        Me.rdoImageQuality.AutoSize = True
        Me.rdoImageQuality.Location = New System.Drawing.Point(23, 133)
        Me.rdoImageQuality.Name = "rdoImageQuality"
        Me.rdoImageQuality.Size = New System.Drawing.Size(187, 17)
        Me.rdoImageQuality.TabIndex = 5
        Me.rdoImageQuality.Text = "Document with Images (Truecolor)"
        Me.rdoImageQuality.UseVisualStyleBackColor = True
        '
        'rdoHandwrittenQuality
        '
        Me.rdoHandwrittenQuality.AutoSize = True
        Me.rdoHandwrittenQuality.Location = New System.Drawing.Point(23, 78)
        Me.rdoHandwrittenQuality.Name = "rdoHandwrittenQuality"
        Me.rdoHandwrittenQuality.Size = New System.Drawing.Size(134, 17)
        Me.rdoHandwrittenQuality.TabIndex = 3
        Me.rdoHandwrittenQuality.Text = "Handwritten Document"
        Me.rdoHandwrittenQuality.UseVisualStyleBackColor = True
        '
        'rdoDraftQuality
        '
        Me.rdoDraftQuality.AutoSize = True
        Me.rdoDraftQuality.Checked = True
        Me.rdoDraftQuality.Location = New System.Drawing.Point(23, 23)
        Me.rdoDraftQuality.Name = "rdoDraftQuality"
        Me.rdoDraftQuality.Size = New System.Drawing.Size(220, 17)
        Me.rdoDraftQuality.TabIndex = 1
        Me.rdoDraftQuality.TabStop = True
        Me.rdoDraftQuality.Text = "Monochrome Document with Large Fonts"
        Me.rdoDraftQuality.UseVisualStyleBackColor = True
        '
        'grpScanLocation
        '
        Me.grpScanLocation.Controls.Add(Me.rdoScanFromFeeder)
        Me.grpScanLocation.Controls.Add(Me.rdoScanFromTray)
        Me.grpScanLocation.Location = New System.Drawing.Point(14, 190)
        Me.grpScanLocation.Name = "grpScanLocation"
        Me.grpScanLocation.Size = New System.Drawing.Size(285, 92)
        Me.grpScanLocation.TabIndex = 2
        Me.grpScanLocation.TabStop = False
        Me.grpScanLocation.Text = "Document Feed"
        '
        'rdoScanFromFeeder
        '
        Me.rdoScanFromFeeder.AutoSize = True
        Me.rdoScanFromFeeder.Location = New System.Drawing.Point(23, 56)
        Me.rdoScanFromFeeder.Name = "rdoScanFromFeeder"
        Me.rdoScanFromFeeder.Size = New System.Drawing.Size(162, 17)
        Me.rdoScanFromFeeder.TabIndex = 1
        Me.rdoScanFromFeeder.TabStop = True
        Me.rdoScanFromFeeder.Text = "Scan from Automatic Feeder"
        Me.rdoScanFromFeeder.UseVisualStyleBackColor = True
        '
        'rdoScanFromTray
        '
        Me.rdoScanFromTray.AutoSize = True
        Me.rdoScanFromTray.Checked = True
        Me.rdoScanFromTray.Location = New System.Drawing.Point(23, 27)
        Me.rdoScanFromTray.Name = "rdoScanFromTray"
        Me.rdoScanFromTray.Size = New System.Drawing.Size(100, 17)
        Me.rdoScanFromTray.TabIndex = 0
        Me.rdoScanFromTray.TabStop = True
        Me.rdoScanFromTray.Text = "Scan from Tray"
        Me.rdoScanFromTray.UseVisualStyleBackColor = True
        '
        'frmScanDocument
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(315, 339)
        Me.Controls.Add(Me.grpScanLocation)
        Me.Controls.Add(Me.grpScanQuality)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScanDocument"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmScanDocument"
        Me.grpScanQuality.ResumeLayout(False)
        Me.grpScanQuality.PerformLayout()
        Me.grpScanLocation.ResumeLayout(False)
        Me.grpScanLocation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
