<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgencyReportDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAgencyReportDialog))
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.grpAppDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.grpServiceSite = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lstServiceSites = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboAgencies = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.radSaveAsPDF = New System.Windows.Forms.RadioButton()
        Me.radSendToPrinter = New System.Windows.Forms.RadioButton()
        Me.radSendToScreen = New System.Windows.Forms.RadioButton()
        Me.pnlOKCancelButtons = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpAppDateRange.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpServiceSite.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlOKCancelButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAppDateRange
        '
        Me.grpAppDateRange.Controls.Add(Me.uccTo)
        Me.grpAppDateRange.Controls.Add(Me.uccFrom)
        Me.grpAppDateRange.Controls.Add(Me.lblTo)
        Me.grpAppDateRange.Controls.Add(Me.lblFrom)
        Me.grpAppDateRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAppDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAppDateRange.Location = New System.Drawing.Point(8, 228)
        Me.grpAppDateRange.Name = "grpAppDateRange"
        Me.grpAppDateRange.Size = New System.Drawing.Size(402, 56)
        Me.grpAppDateRange.TabIndex = 12
        Me.grpAppDateRange.TabStop = False
        Me.grpAppDateRange.Text = "Application Date Range"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton1)
        Me.uccTo.Location = New System.Drawing.Point(240, 24)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 23
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(86, 21)
        Me.uccTo.TabIndex = 2
        Me.uccTo.Tag = "To Date"
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton2)
        Me.uccFrom.Location = New System.Drawing.Point(104, 24)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 23
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(86, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From Date"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(204, 24)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(32, 20)
        Me.lblTo.TabIndex = 0
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(68, 24)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 20)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpServiceSite
        '
        Me.grpServiceSite.Controls.Add(Me.lstServiceSites)
        Me.grpServiceSite.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpServiceSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpServiceSite.Location = New System.Drawing.Point(8, 52)
        Me.grpServiceSite.Name = "grpServiceSite"
        Me.grpServiceSite.Size = New System.Drawing.Size(402, 176)
        Me.grpServiceSite.TabIndex = 11
        Me.grpServiceSite.TabStop = False
        Me.grpServiceSite.Text = "Clinic(s)"
        '
        'lstServiceSites
        '
        Me.lstServiceSites.Location = New System.Drawing.Point(8, 20)
        Me.lstServiceSites.Name = "lstServiceSites"
        Me.lstServiceSites.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstServiceSites.Size = New System.Drawing.Size(368, 147)
        Me.lstServiceSites.TabIndex = 0
        Me.lstServiceSites.Tag = "Clinic(s)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboAgencies)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 44)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Agency"
        '
        'cboAgencies
        '
        Me.cboAgencies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgencies.Location = New System.Drawing.Point(8, 16)
        Me.cboAgencies.Name = "cboAgencies"
        Me.cboAgencies.Size = New System.Drawing.Size(368, 21)
        Me.cboAgencies.TabIndex = 0
        Me.cboAgencies.Tag = "Agency"
        '
        'GroupBox2
        '
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(410, 60)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Report Destination"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.radSaveAsPDF)
        Me.GroupBox3.Controls.Add(Me.radSendToPrinter)
        Me.GroupBox3.Controls.Add(Me.radSendToScreen)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 284)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(402, 52)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report Destination"
        '
        'radSaveAsPDF
        '
        Me.radSaveAsPDF.Location = New System.Drawing.Point(264, 16)
        Me.radSaveAsPDF.Name = "radSaveAsPDF"
        Me.radSaveAsPDF.Size = New System.Drawing.Size(92, 24)
        Me.radSaveAsPDF.TabIndex = 2
        Me.radSaveAsPDF.Text = "Save as PDF"
        '
        'radSendToPrinter
        '
        Me.radSendToPrinter.Location = New System.Drawing.Point(144, 16)
        Me.radSendToPrinter.Name = "radSendToPrinter"
        Me.radSendToPrinter.Size = New System.Drawing.Size(104, 24)
        Me.radSendToPrinter.TabIndex = 1
        Me.radSendToPrinter.Text = "Send to Printer"
        '
        'radSendToScreen
        '
        Me.radSendToScreen.Checked = True
        Me.radSendToScreen.Location = New System.Drawing.Point(16, 16)
        Me.radSendToScreen.Name = "radSendToScreen"
        Me.radSendToScreen.Size = New System.Drawing.Size(116, 24)
        Me.radSendToScreen.TabIndex = 0
        Me.radSendToScreen.TabStop = True
        Me.radSendToScreen.Text = "Display on Screen"
        '
        'pnlOKCancelButtons
        '
        Me.pnlOKCancelButtons.Controls.Add(Me.btnOK)
        Me.pnlOKCancelButtons.Controls.Add(Me.btnCancel)
        Me.pnlOKCancelButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOKCancelButtons.Location = New System.Drawing.Point(8, 336)
        Me.pnlOKCancelButtons.Name = "pnlOKCancelButtons"
        Me.pnlOKCancelButtons.Size = New System.Drawing.Size(402, 36)
        Me.pnlOKCancelButtons.TabIndex = 15
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(220, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(304, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'frmAgencyReportDialog
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(418, 392)
        Me.Controls.Add(Me.pnlOKCancelButtons)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grpAppDateRange)
        Me.Controls.Add(Me.grpServiceSite)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAgencyReportDialog"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpAppDateRange.ResumeLayout(False)
        Me.grpAppDateRange.PerformLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpServiceSite.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.pnlOKCancelButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAppDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpServiceSite As WIC.Windows.Common.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboAgencies As System.Windows.Forms.ComboBox
    Friend WithEvents lstServiceSites As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As Wic.Windows.Common.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOKCancelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radSaveAsPDF As System.Windows.Forms.RadioButton
    Friend WithEvents radSendToPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents radSendToScreen As System.Windows.Forms.RadioButton
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
