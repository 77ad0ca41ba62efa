<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPurgeAccessLog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents lblPurgeDate As System.Windows.Forms.Label
    Friend WithEvents uccPurgeDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPurgeAccessLog))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblPurgeDate = New System.Windows.Forms.Label
        Me.uccPurgeDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccPurgeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(200, 48)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(284, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'lblPurgeDate
        '
        Me.lblPurgeDate.Location = New System.Drawing.Point(8, 12)
        Me.lblPurgeDate.Name = "lblPurgeDate"
        Me.lblPurgeDate.Size = New System.Drawing.Size(260, 23)
        Me.lblPurgeDate.TabIndex = 0
        Me.lblPurgeDate.Text = "Purge all entries in System Access Log previous to"
        Me.lblPurgeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccPurgeDate
        '
        DateButton1.Caption = "Today"
        Me.uccPurgeDate.DateButtons.Add(DateButton1)
        Me.uccPurgeDate.Location = New System.Drawing.Point(272, 12)
        Me.uccPurgeDate.Name = "uccPurgeDate"
        Me.uccPurgeDate.NonAutoSizeHeight = 23
        Me.uccPurgeDate.NullDateLabel = ""
        Me.uccPurgeDate.Size = New System.Drawing.Size(84, 21)
        Me.uccPurgeDate.TabIndex = 1
        Me.uccPurgeDate.Tag = "Purge Date"
        Me.uccPurgeDate.Value = resources.GetObject("uccPurgeDate.Value")
        '
        'frmPurgeAccessLog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(362, 79)
        Me.Controls.Add(Me.uccPurgeDate)
        Me.Controls.Add(Me.lblPurgeDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\Purge_System_Access_Log_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPurgeAccessLog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Purge System Access Log"
        CType(Me.uccPurgeDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
