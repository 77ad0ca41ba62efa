<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBreastfeedingItemInventoryReport
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents lstBFItem As System.Windows.Forms.ListBox
    Friend WithEvents CtlAvailableClinics As WIC.Windows.Common.ctlAvailableClinics
    Friend WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents ctlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtlReportType1 As WIC.Windows.Common.ctlReportType
    Friend WithEvents GroupBox1 As WIC.Windows.Common.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents grpBFItems As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBreastfeedingItemInventoryReport))
        DateButton1 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.CtlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.ctlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.GroupBox1 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlReportType1 = New WIC.Windows.Common.ctlReportType
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpBFItems = New System.Windows.Forms.GroupBox
        Me.lstBFItem = New System.Windows.Forms.ListBox
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlReportDestination.SuspendLayout()
        Me.grpBFItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Location = New System.Drawing.Point(0, 0)
        Me.CtlAvailableClinics.Name = "CtlAvailableClinics"
        Me.CtlAvailableClinics.Size = New System.Drawing.Size(400, 184)
        Me.CtlAvailableClinics.TabIndex = 0
        Me.CtlAvailableClinics.Tag = "Clinics"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccToDate)
        Me.grpDateRange.Controls.Add(Me.uccFromDate)
        Me.grpDateRange.Controls.Add(Me.lblTo)
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(160, 420)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(240, 64)
        Me.grpDateRange.TabIndex = 3
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(DateButton2)
        Me.uccToDate.Format = "MM/dd/yyyy"
        Me.uccToDate.Location = New System.Drawing.Point(144, 24)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 24
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(88, 21)
        Me.uccToDate.TabIndex = 7
        Me.uccToDate.Tag = "ToDate"
        Me.uccToDate.Value = resources.GetObject("uccToDate.Value")
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton1)
        Me.uccFromDate.Format = "MM/dd/yyyy"
        Me.uccFromDate.Location = New System.Drawing.Point(32, 24)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 24
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 6
        Me.uccFromDate.Tag = "FromDate"
        Me.uccFromDate.Value = resources.GetObject("uccFromDate.Value")
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(120, 26)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(24, 16)
        Me.lblTo.TabIndex = 2
        Me.lblTo.Tag = "To Date"
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(0, 26)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 16)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Tag = "From Date"
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlReportDestination
        '
        Me.ctlReportDestination.Controls.Add(Me.GroupBox1)
        Me.ctlReportDestination.DockPadding.All = 8
        Me.ctlReportDestination.Location = New System.Drawing.Point(5, 488)
        Me.ctlReportDestination.Name = "ctlReportDestination"
        Me.ctlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Viewer
        Me.ctlReportDestination.Size = New System.Drawing.Size(403, 72)
        Me.ctlReportDestination.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(387, 56)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Destination"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(328, 564)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(248, 564)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 24)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'CtlReportType1
        '
        Me.CtlReportType1.Location = New System.Drawing.Point(8, 420)
        Me.CtlReportType1.Name = "CtlReportType1"
        Me.CtlReportType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CtlReportType1.SelectedReportType = WIC.Windows.Common.ReportTypeEnum.Detail
        Me.CtlReportType1.Size = New System.Drawing.Size(152, 64)
        Me.CtlReportType1.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'grpBFItems
        '
        Me.grpBFItems.Controls.Add(Me.lstBFItem)
        Me.grpBFItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBFItems.Location = New System.Drawing.Point(0, 190)
        Me.grpBFItems.Name = "grpBFItems"
        Me.grpBFItems.Size = New System.Drawing.Size(400, 225)
        Me.grpBFItems.TabIndex = 0
        Me.grpBFItems.TabStop = False
        Me.grpBFItems.Text = "Breastfeeding Item(s)"
        '
        'lstBFItem
        '
        Me.lstBFItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBFItem.Location = New System.Drawing.Point(3, 16)
        Me.lstBFItem.Name = "lstBFItem"
        Me.lstBFItem.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstBFItem.Size = New System.Drawing.Size(400, 205)
        Me.lstBFItem.TabIndex = 1
        Me.lstBFItem.Tag = "BFItems"
        '
        'frmBreastfeedingItemInventoryReport
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(418, 600)
        Me.Controls.Add(Me.grpBFItems)
        Me.Controls.Add(Me.CtlReportType1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ctlReportDestination)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.CtlAvailableClinics)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Generate_Breastfeeding_Item_Inventory_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBreastfeedingItemInventoryReport"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmBreastfeedingItemInventoryReport"
        Me.grpDateRange.ResumeLayout(False)
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlReportDestination.ResumeLayout(False)
        Me.grpBFItems.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
