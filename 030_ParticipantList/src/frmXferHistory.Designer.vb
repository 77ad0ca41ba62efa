Partial Class frmXferHistory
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

    Friend WithEvents lblStateWICID As System.Windows.Forms.Label
    Friend WithEvents lblLast As System.Windows.Forms.Label
    Friend WithEvents txtLast As System.Windows.Forms.TextBox
    Friend WithEvents lblFirst As System.Windows.Forms.Label
    Friend WithEvents txtFirst As System.Windows.Forms.TextBox
    Friend WithEvents lblMI As System.Windows.Forms.Label
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents btnApplyFilter As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblDateFrom As System.Windows.Forms.Label
    Friend WithEvents lblDateTo As System.Windows.Forms.Label
    Friend WithEvents dgTransferHistory As WIC.Windows.Common.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpFilterCriteria As WIC.Windows.Common.GroupBox
    Friend WithEvents grpParticipant As WIC.Windows.Common.GroupBox
    Friend WithEvents grpDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents grpTransferHistory As WIC.Windows.Common.GroupBox
    Friend WithEvents umeStateWICID As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim DateButton4 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXferHistory))
        DateButton3 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpFilterCriteria = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnApplyFilter = New System.Windows.Forms.Button
        Me.grpDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblDateTo = New System.Windows.Forms.Label
        Me.lblDateFrom = New System.Windows.Forms.Label
        Me.grpParticipant = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeStateWICID = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtMI = New System.Windows.Forms.TextBox
        Me.lblMI = New System.Windows.Forms.Label
        Me.txtFirst = New System.Windows.Forms.TextBox
        Me.lblFirst = New System.Windows.Forms.Label
        Me.txtLast = New System.Windows.Forms.TextBox
        Me.lblLast = New System.Windows.Forms.Label
        Me.lblStateWICID = New System.Windows.Forms.Label
        Me.grpTransferHistory = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgTransferHistory = New WIC.Windows.Common.DataGrid
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpFilterCriteria.SuspendLayout()
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParticipant.SuspendLayout()
        Me.grpTransferHistory.SuspendLayout()
        CType(Me.dgTransferHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFilterCriteria
        '
        Me.grpFilterCriteria.Controls.Add(Me.btnApplyFilter)
        Me.grpFilterCriteria.Controls.Add(Me.grpDateRange)
        Me.grpFilterCriteria.Controls.Add(Me.grpParticipant)
        Me.grpFilterCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFilterCriteria.Location = New System.Drawing.Point(16, 8)
        Me.grpFilterCriteria.Name = "grpFilterCriteria"
        Me.grpFilterCriteria.Size = New System.Drawing.Size(760, 184)
        Me.grpFilterCriteria.TabIndex = 0
        Me.grpFilterCriteria.TabStop = False
        Me.grpFilterCriteria.Text = "Filter Criteria"
        '
        'btnApplyFilter
        '
        Me.btnApplyFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApplyFilter.Location = New System.Drawing.Point(608, 120)
        Me.btnApplyFilter.Name = "btnApplyFilter"
        Me.btnApplyFilter.Size = New System.Drawing.Size(136, 23)
        Me.btnApplyFilter.TabIndex = 7
        Me.btnApplyFilter.Text = "&Apply Filter"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.lblDateTo)
        Me.grpDateRange.Controls.Add(Me.lblDateFrom)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(16, 88)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(432, 80)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'uccTo
        '
        Me.uccTo.BackColor = System.Drawing.SystemColors.Window
        Me.uccTo.DateButtons.Add(DateButton4)
        Me.uccTo.Location = New System.Drawing.Point(296, 24)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(90, 21)
        Me.uccTo.TabIndex = 8
        Me.uccTo.Tag = "To"
        Me.uccTo.Value = resources.GetObject("uccTo.Value")
        '
        'uccFrom
        '
        Me.uccFrom.BackColor = System.Drawing.SystemColors.Window
        Me.uccFrom.DateButtons.Add(DateButton3)
        Me.uccFrom.Location = New System.Drawing.Point(116, 24)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(90, 21)
        Me.uccFrom.TabIndex = 7
        Me.uccFrom.Tag = "From"
        Me.uccFrom.Value = resources.GetObject("uccFrom.Value")
        '
        'lblDateTo
        '
        Me.lblDateTo.Location = New System.Drawing.Point(256, 24)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(32, 23)
        Me.lblDateTo.TabIndex = 3
        Me.lblDateTo.Text = "To"
        Me.lblDateTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateFrom
        '
        Me.lblDateFrom.Location = New System.Drawing.Point(8, 24)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(100, 23)
        Me.lblDateFrom.TabIndex = 0
        Me.lblDateFrom.Text = "From"
        Me.lblDateFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpParticipant
        '
        Me.grpParticipant.Controls.Add(Me.umeStateWICID)
        Me.grpParticipant.Controls.Add(Me.txtMI)
        Me.grpParticipant.Controls.Add(Me.lblMI)
        Me.grpParticipant.Controls.Add(Me.txtFirst)
        Me.grpParticipant.Controls.Add(Me.lblFirst)
        Me.grpParticipant.Controls.Add(Me.txtLast)
        Me.grpParticipant.Controls.Add(Me.lblLast)
        Me.grpParticipant.Controls.Add(Me.lblStateWICID)
        Me.grpParticipant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpParticipant.Location = New System.Drawing.Point(16, 16)
        Me.grpParticipant.Name = "grpParticipant"
        Me.grpParticipant.Size = New System.Drawing.Size(728, 64)
        Me.grpParticipant.TabIndex = 0
        Me.grpParticipant.TabStop = False
        Me.grpParticipant.Text = "Participant"
        '
        'umeStateWICID
        '
        Me.umeStateWICID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[String]
        Me.umeStateWICID.InputMask = "aaaaaaaa"
        Me.umeStateWICID.Location = New System.Drawing.Point(96, 24)
        Me.umeStateWICID.Name = "umeStateWICID"
        Me.umeStateWICID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStateWICID.Size = New System.Drawing.Size(124, 20)
        Me.umeStateWICID.TabIndex = 1
        Me.umeStateWICID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeStateWICID.Tag = "StateWICID"
        '
        'txtMI
        '
        Me.txtMI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMI.Location = New System.Drawing.Point(680, 24)
        Me.txtMI.MaxLength = 1
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(24, 20)
        Me.txtMI.TabIndex = 4
        '
        'lblMI
        '
        Me.lblMI.Location = New System.Drawing.Point(648, 24)
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Size = New System.Drawing.Size(24, 23)
        Me.lblMI.TabIndex = 6
        Me.lblMI.Text = "MI"
        Me.lblMI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFirst
        '
        Me.txtFirst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFirst.Location = New System.Drawing.Point(496, 24)
        Me.txtFirst.MaxLength = 20
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(144, 20)
        Me.txtFirst.TabIndex = 3
        '
        'lblFirst
        '
        Me.lblFirst.Location = New System.Drawing.Point(456, 24)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(32, 23)
        Me.lblFirst.TabIndex = 4
        Me.lblFirst.Text = "First"
        Me.lblFirst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLast
        '
        Me.txtLast.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLast.Location = New System.Drawing.Point(272, 24)
        Me.txtLast.MaxLength = 25
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(176, 20)
        Me.txtLast.TabIndex = 2
        Me.txtLast.Tag = "Last"
        '
        'lblLast
        '
        Me.lblLast.Location = New System.Drawing.Point(232, 24)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(32, 23)
        Me.lblLast.TabIndex = 2
        Me.lblLast.Text = "Last"
        Me.lblLast.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWICID
        '
        Me.lblStateWICID.Location = New System.Drawing.Point(16, 24)
        Me.lblStateWICID.Name = "lblStateWICID"
        Me.lblStateWICID.Size = New System.Drawing.Size(72, 23)
        Me.lblStateWICID.TabIndex = 0
        Me.lblStateWICID.Text = "State WIC ID"
        Me.lblStateWICID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpTransferHistory
        '
        Me.grpTransferHistory.Controls.Add(Me.dgTransferHistory)
        Me.grpTransferHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTransferHistory.Location = New System.Drawing.Point(16, 200)
        Me.grpTransferHistory.Name = "grpTransferHistory"
        Me.grpTransferHistory.Size = New System.Drawing.Size(760, 320)
        Me.grpTransferHistory.TabIndex = 1
        Me.grpTransferHistory.TabStop = False
        Me.grpTransferHistory.Text = "Transfer History"
        '
        'dgTransferHistory
        '
        Me.dgTransferHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgTransferHistory.CaptionVisible = False
        Me.dgTransferHistory.DataMember = ""
        Me.dgTransferHistory.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.dgTransferHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgTransferHistory.Location = New System.Drawing.Point(8, 32)
        Me.dgTransferHistory.Mode = WIC.Windows.Common.SelectionMode.FullRow
        Me.dgTransferHistory.Name = "dgTransferHistory"
        Me.dgTransferHistory.ParentRowsVisible = False
        Me.dgTransferHistory.PreferredColumnWidth = 120
        Me.dgTransferHistory.ReadOnly = True
        Me.dgTransferHistory.RowHeadersVisible = False
        Me.dgTransferHistory.RowHeaderWidth = 0
        Me.dgTransferHistory.Size = New System.Drawing.Size(744, 272)
        Me.dgTransferHistory.TabIndex = 0
        Me.dgTransferHistory.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(611, 536)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "&Print"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(699, 536)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'frmXferHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.grpTransferHistory)
        Me.Controls.Add(Me.grpFilterCriteria)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/View_Participant_Transfer_History_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmXferHistory"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Participant Transfer History"
        Me.grpFilterCriteria.ResumeLayout(False)
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParticipant.ResumeLayout(False)
        Me.grpParticipant.PerformLayout()
        Me.grpTransferHistory.ResumeLayout(False)
        CType(Me.dgTransferHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
