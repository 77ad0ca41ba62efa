<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvents
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDateOfEvent As System.Windows.Forms.Label
    Friend WithEvents lblEventDescription As System.Windows.Forms.Label
    Friend WithEvents txtEventDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpEventType As System.Windows.Forms.GroupBox
    Friend WithEvents LvwVendorEvents As System.Windows.Forms.ListView
    Friend WithEvents uccEventDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEvents))
        Me.lblDateOfEvent = New System.Windows.Forms.Label
        Me.lblEventDescription = New System.Windows.Forms.Label
        Me.txtEventDescription = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpEventType = New System.Windows.Forms.GroupBox
        Me.LvwVendorEvents = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.uccEventDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpEventType.SuspendLayout()
        CType(Me.uccEventDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateOfEvent
        '
        Me.lblDateOfEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateOfEvent.Location = New System.Drawing.Point(8, 336)
        Me.lblDateOfEvent.Name = "lblDateOfEvent"
        Me.lblDateOfEvent.Size = New System.Drawing.Size(96, 23)
        Me.lblDateOfEvent.TabIndex = 2
        Me.lblDateOfEvent.Text = "Date of Event"
        Me.lblDateOfEvent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEventDescription
        '
        Me.lblEventDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEventDescription.Location = New System.Drawing.Point(8, 360)
        Me.lblEventDescription.Name = "lblEventDescription"
        Me.lblEventDescription.Size = New System.Drawing.Size(96, 23)
        Me.lblEventDescription.TabIndex = 4
        Me.lblEventDescription.Text = "Event Description"
        Me.lblEventDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEventDescription
        '
        Me.txtEventDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtEventDescription.Location = New System.Drawing.Point(108, 360)
        Me.txtEventDescription.MaxLength = 50
        Me.txtEventDescription.Multiline = True
        Me.txtEventDescription.Name = "txtEventDescription"
        Me.txtEventDescription.Size = New System.Drawing.Size(288, 20)
        Me.txtEventDescription.TabIndex = 5
        Me.txtEventDescription.Tag = "EventDescription"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(345, 392)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(425, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'grpEventType
        '
        Me.grpEventType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEventType.Controls.Add(Me.LvwVendorEvents)
        Me.grpEventType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEventType.Location = New System.Drawing.Point(8, 4)
        Me.grpEventType.Name = "grpEventType"
        Me.grpEventType.Size = New System.Drawing.Size(505, 320)
        Me.grpEventType.TabIndex = 0
        Me.grpEventType.TabStop = False
        Me.grpEventType.Text = "Event Type"
        '
        'LvwVendorEvents
        '
        Me.LvwVendorEvents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvwVendorEvents.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LvwVendorEvents.HideSelection = False
        Me.LvwVendorEvents.Location = New System.Drawing.Point(8, 16)
        Me.LvwVendorEvents.MultiSelect = False
        Me.LvwVendorEvents.Name = "LvwVendorEvents"
        Me.LvwVendorEvents.Size = New System.Drawing.Size(489, 296)
        Me.LvwVendorEvents.TabIndex = 1
        Me.LvwVendorEvents.Tag = "VendorEvents"
        Me.LvwVendorEvents.UseCompatibleStateImageBehavior = False
        '
        'uccEventDate
        '
        Me.uccEventDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.GrayText
        Me.uccEventDate.Appearance = Appearance1
        Me.uccEventDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEventDate.DateButtons.Add(DateButton1)
        Me.uccEventDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccEventDate.Location = New System.Drawing.Point(108, 336)
        Me.uccEventDate.MonthScrollChange = 1
        Me.uccEventDate.Name = "uccEventDate"
        Me.uccEventDate.NonAutoSizeHeight = 23
        Me.uccEventDate.NullDateLabel = ""
        Me.uccEventDate.Size = New System.Drawing.Size(92, 21)
        Me.uccEventDate.TabIndex = 3
        Me.uccEventDate.Tag = "DateofEvent"
        Me.uccEventDate.Value = resources.GetObject("uccEventDate.Value")
        Me.uccEventDate.YearScrollChange = 1
        '
        'frmEvents
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(517, 422)
        Me.Controls.Add(Me.uccEventDate)
        Me.Controls.Add(Me.grpEventType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtEventDescription)
        Me.Controls.Add(Me.lblEventDescription)
        Me.Controls.Add(Me.lblDateOfEvent)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Events_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(508, 378)
        Me.Name = "frmEvents"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Events"
        Me.grpEventType.ResumeLayout(False)
        CType(Me.uccEventDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
