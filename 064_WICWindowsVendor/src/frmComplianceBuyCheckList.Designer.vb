Partial Class frmComplianceBuyCheckList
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Friend WithEvents lblIssueDate As System.Windows.Forms.Label
    Friend WithEvents grpComplianceBuyChecks As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents dgdComplianceBuyChecks As System.Windows.Forms.DataGrid
    Friend WithEvents uccIssueDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmComplianceBuyCheckList))
        Me.lblIssueDate = New System.Windows.Forms.Label
        Me.grpComplianceBuyChecks = New System.Windows.Forms.GroupBox
        Me.dgdComplianceBuyChecks = New System.Windows.Forms.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccIssueDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpComplianceBuyChecks.SuspendLayout()
        CType(Me.dgdComplianceBuyChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccIssueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblIssueDate
        '
        Me.lblIssueDate.Location = New System.Drawing.Point(32, 12)
        Me.lblIssueDate.Name = "lblIssueDate"
        Me.lblIssueDate.Size = New System.Drawing.Size(60, 23)
        Me.lblIssueDate.TabIndex = 0
        Me.lblIssueDate.Text = "Issue Date"
        Me.lblIssueDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpComplianceBuyChecks
        '
        Me.grpComplianceBuyChecks.Controls.Add(Me.dgdComplianceBuyChecks)
        Me.grpComplianceBuyChecks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpComplianceBuyChecks.Location = New System.Drawing.Point(8, 44)
        Me.grpComplianceBuyChecks.Name = "grpComplianceBuyChecks"
        Me.grpComplianceBuyChecks.Size = New System.Drawing.Size(188, 188)
        Me.grpComplianceBuyChecks.TabIndex = 2
        Me.grpComplianceBuyChecks.TabStop = False
        Me.grpComplianceBuyChecks.Tag = "CBChecks"
        Me.grpComplianceBuyChecks.Text = "Compliance Buy Benefits"
        '
        'dgdComplianceBuyChecks
        '
        Me.dgdComplianceBuyChecks.CaptionVisible = False
        Me.dgdComplianceBuyChecks.DataMember = ""
        Me.dgdComplianceBuyChecks.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgdComplianceBuyChecks.Location = New System.Drawing.Point(4, 14)
        Me.dgdComplianceBuyChecks.Name = "dgdComplianceBuyChecks"
        Me.dgdComplianceBuyChecks.Size = New System.Drawing.Size(180, 170)
        Me.dgdComplianceBuyChecks.TabIndex = 0
        Me.dgdComplianceBuyChecks.Tag = "Benefits"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(120, 244)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(40, 244)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'uccIssueDate
        '
        DateButton1.Caption = "Today"
        Me.uccIssueDate.DateButtons.Add(DateButton1)
        Me.uccIssueDate.Location = New System.Drawing.Point(96, 12)
        Me.uccIssueDate.Name = "uccIssueDate"
        Me.uccIssueDate.NonAutoSizeHeight = 23
        Me.uccIssueDate.NullDateLabel = ""
        Me.uccIssueDate.Size = New System.Drawing.Size(88, 21)
        Me.uccIssueDate.TabIndex = 1
        Me.uccIssueDate.Tag = "IssueDate"
        Me.uccIssueDate.Value = resources.GetObject("uccIssueDate.Value")
        '
        'frmComplianceBuyCheckList
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(204, 273)
        Me.Controls.Add(Me.uccIssueDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpComplianceBuyChecks)
        Me.Controls.Add(Me.lblIssueDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Compliance_Buy_Checks_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComplianceBuyCheckList"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compliance Buy Benefits"
        Me.grpComplianceBuyChecks.ResumeLayout(False)
        CType(Me.dgdComplianceBuyChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccIssueDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
