Partial Class frmAccessLog
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents grpFilter As WIC.Windows.Common.GroupBox
    Friend WithEvents grpUsers As WIC.Windows.Common.GroupBox
    Friend WithEvents grpDate As WIC.Windows.Common.GroupBox
    Friend WithEvents radUsersAll As System.Windows.Forms.RadioButton
    Friend WithEvents radSingleUser As System.Windows.Forms.RadioButton
    Friend WithEvents radDateAll As System.Windows.Forms.RadioButton
    Friend WithEvents radRange As System.Windows.Forms.RadioButton
    Friend WithEvents btnApplyFilter As System.Windows.Forms.Button
    Friend WithEvents lblTotalEntriesInLogVal As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPurge As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpSystemAccessLog As System.Windows.Forms.GroupBox
    Friend WithEvents dgSystemAccessLog As WIC.Windows.Common.DataGrid
    Friend WithEvents lblTotalEntriesInLog As System.Windows.Forms.Label
    Friend WithEvents cboSingleUser As System.Windows.Forms.ComboBox
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents uccToDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents uccFromDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccessLog))
        DateButton3 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.grpFilter = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnApplyFilter = New System.Windows.Forms.Button()
        Me.grpUsers = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboSingleUser = New System.Windows.Forms.ComboBox()
        Me.radSingleUser = New System.Windows.Forms.RadioButton()
        Me.radUsersAll = New System.Windows.Forms.RadioButton()
        Me.grpDate = New WIC.Windows.Common.GroupBox(Me.components)
        Me.uccToDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblToDate = New System.Windows.Forms.Label()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.radRange = New System.Windows.Forms.RadioButton()
        Me.radDateAll = New System.Windows.Forms.RadioButton()
        Me.uccFromDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.grpSystemAccessLog = New System.Windows.Forms.GroupBox()
        Me.dgSystemAccessLog = New WIC.Windows.Common.DataGrid()
        Me.lblTotalEntriesInLog = New System.Windows.Forms.Label()
        Me.lblTotalEntriesInLogVal = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPurge = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpFilter.SuspendLayout()
        Me.grpUsers.SuspendLayout()
        Me.grpDate.SuspendLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSystemAccessLog.SuspendLayout()
        CType(Me.dgSystemAccessLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpFilter
        '
        Me.grpFilter.Controls.Add(Me.btnApplyFilter)
        Me.grpFilter.Controls.Add(Me.grpUsers)
        Me.grpFilter.Controls.Add(Me.grpDate)
        Me.grpFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFilter.Location = New System.Drawing.Point(8, 4)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(472, 144)
        Me.grpFilter.TabIndex = 1
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filter"
        '
        'btnApplyFilter
        '
        Me.btnApplyFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApplyFilter.Location = New System.Drawing.Point(388, 108)
        Me.btnApplyFilter.Name = "btnApplyFilter"
        Me.btnApplyFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnApplyFilter.TabIndex = 11
        Me.btnApplyFilter.Text = "&Apply Filter"
        '
        'grpUsers
        '
        Me.grpUsers.Controls.Add(Me.cboSingleUser)
        Me.grpUsers.Controls.Add(Me.radSingleUser)
        Me.grpUsers.Controls.Add(Me.radUsersAll)
        Me.grpUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpUsers.Location = New System.Drawing.Point(8, 20)
        Me.grpUsers.Name = "grpUsers"
        Me.grpUsers.Size = New System.Drawing.Size(360, 52)
        Me.grpUsers.TabIndex = 2
        Me.grpUsers.TabStop = False
        Me.grpUsers.Text = "Users"
        '
        'cboSingleUser
        '
        Me.cboSingleUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSingleUser.Location = New System.Drawing.Point(136, 20)
        Me.cboSingleUser.Name = "cboSingleUser"
        Me.cboSingleUser.Size = New System.Drawing.Size(214, 21)
        Me.cboSingleUser.TabIndex = 5
        Me.cboSingleUser.Tag = "Single User"
        '
        'radSingleUser
        '
        Me.radSingleUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSingleUser.Location = New System.Drawing.Point(56, 20)
        Me.radSingleUser.Name = "radSingleUser"
        Me.radSingleUser.Size = New System.Drawing.Size(76, 24)
        Me.radSingleUser.TabIndex = 4
        Me.radSingleUser.Text = "Single User"
        '
        'radUsersAll
        '
        Me.radUsersAll.Checked = True
        Me.radUsersAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radUsersAll.Location = New System.Drawing.Point(12, 20)
        Me.radUsersAll.Name = "radUsersAll"
        Me.radUsersAll.Size = New System.Drawing.Size(36, 24)
        Me.radUsersAll.TabIndex = 3
        Me.radUsersAll.TabStop = True
        Me.radUsersAll.Text = "All"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.uccToDate)
        Me.grpDate.Controls.Add(Me.lblToDate)
        Me.grpDate.Controls.Add(Me.lblFromDate)
        Me.grpDate.Controls.Add(Me.radRange)
        Me.grpDate.Controls.Add(Me.radDateAll)
        Me.grpDate.Controls.Add(Me.uccFromDate)
        Me.grpDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDate.Location = New System.Drawing.Point(8, 80)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(372, 52)
        Me.grpDate.TabIndex = 6
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'uccToDate
        '
        Me.uccToDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccToDate.DateButtons.Add(DateButton1)
        Me.uccToDate.Location = New System.Drawing.Point(280, 19)
        Me.uccToDate.Name = "uccToDate"
        Me.uccToDate.NonAutoSizeHeight = 23
        Me.uccToDate.NullDateLabel = ""
        Me.uccToDate.Size = New System.Drawing.Size(84, 21)
        Me.uccToDate.TabIndex = 10
        Me.uccToDate.Tag = "To Date"
        Me.uccToDate.Value = CType(resources.GetObject("uccToDate.Value"), Object)
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(244, 19)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(32, 20)
        Me.lblToDate.TabIndex = 13
        Me.lblToDate.Text = "To"
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(120, 19)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(32, 23)
        Me.lblFromDate.TabIndex = 14
        Me.lblFromDate.Text = "From"
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'radRange
        '
        Me.radRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radRange.Location = New System.Drawing.Point(56, 18)
        Me.radRange.Name = "radRange"
        Me.radRange.Size = New System.Drawing.Size(52, 24)
        Me.radRange.TabIndex = 8
        Me.radRange.Text = "Range"
        '
        'radDateAll
        '
        Me.radDateAll.Checked = True
        Me.radDateAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDateAll.Location = New System.Drawing.Point(12, 18)
        Me.radDateAll.Name = "radDateAll"
        Me.radDateAll.Size = New System.Drawing.Size(36, 24)
        Me.radDateAll.TabIndex = 7
        Me.radDateAll.TabStop = True
        Me.radDateAll.Text = "All"
        '
        'uccFromDate
        '
        Me.uccFromDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccFromDate.DateButtons.Add(DateButton3)
        Me.uccFromDate.Location = New System.Drawing.Point(156, 19)
        Me.uccFromDate.Name = "uccFromDate"
        Me.uccFromDate.NonAutoSizeHeight = 23
        Me.uccFromDate.NullDateLabel = ""
        Me.uccFromDate.Size = New System.Drawing.Size(88, 21)
        Me.uccFromDate.TabIndex = 9
        Me.uccFromDate.Tag = "From Date"
        Me.uccFromDate.Value = CType(resources.GetObject("uccFromDate.Value"), Object)
        '
        'grpSystemAccessLog
        '
        Me.grpSystemAccessLog.Controls.Add(Me.dgSystemAccessLog)
        Me.grpSystemAccessLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSystemAccessLog.Location = New System.Drawing.Point(8, 152)
        Me.grpSystemAccessLog.Name = "grpSystemAccessLog"
        Me.grpSystemAccessLog.Size = New System.Drawing.Size(472, 200)
        Me.grpSystemAccessLog.TabIndex = 12
        Me.grpSystemAccessLog.TabStop = False
        Me.grpSystemAccessLog.Text = "System Access Log"
        '
        'dgSystemAccessLog
        '
        Me.dgSystemAccessLog.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgSystemAccessLog.CaptionVisible = False
        Me.dgSystemAccessLog.DataMember = ""
        Me.dgSystemAccessLog.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgSystemAccessLog.Location = New System.Drawing.Point(8, 16)
        Me.dgSystemAccessLog.Mode = WIC.Windows.Common.SelectionMode.ColumnEdit
        Me.dgSystemAccessLog.Name = "dgSystemAccessLog"
        Me.dgSystemAccessLog.ReadOnly = True
        Me.dgSystemAccessLog.Size = New System.Drawing.Size(456, 176)
        Me.dgSystemAccessLog.TabIndex = 13
        '
        'lblTotalEntriesInLog
        '
        Me.lblTotalEntriesInLog.Location = New System.Drawing.Point(20, 368)
        Me.lblTotalEntriesInLog.Name = "lblTotalEntriesInLog"
        Me.lblTotalEntriesInLog.Size = New System.Drawing.Size(104, 23)
        Me.lblTotalEntriesInLog.TabIndex = 0
        Me.lblTotalEntriesInLog.Text = "Total Entries in Log"
        Me.lblTotalEntriesInLog.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalEntriesInLogVal
        '
        Me.lblTotalEntriesInLogVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalEntriesInLogVal.Location = New System.Drawing.Point(128, 368)
        Me.lblTotalEntriesInLogVal.Name = "lblTotalEntriesInLogVal"
        Me.lblTotalEntriesInLogVal.Size = New System.Drawing.Size(40, 23)
        Me.lblTotalEntriesInLogVal.TabIndex = 0
        Me.lblTotalEntriesInLogVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(236, 368)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Text = "&Print"
        '
        'btnPurge
        '
        Me.btnPurge.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPurge.Location = New System.Drawing.Point(320, 368)
        Me.btnPurge.Name = "btnPurge"
        Me.btnPurge.Size = New System.Drawing.Size(75, 23)
        Me.btnPurge.TabIndex = 15
        Me.btnPurge.Text = "P&urge"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(404, 368)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        '
        'frmAccessLog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(488, 397)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPurge)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblTotalEntriesInLogVal)
        Me.Controls.Add(Me.lblTotalEntriesInLog)
        Me.Controls.Add(Me.grpSystemAccessLog)
        Me.Controls.Add(Me.grpFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "AppAdmin\View_System_Access_Log_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccessLog"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View System Access Log"
        Me.grpFilter.ResumeLayout(False)
        Me.grpUsers.ResumeLayout(False)
        Me.grpDate.ResumeLayout(False)
        Me.grpDate.PerformLayout()
        CType(Me.uccToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSystemAccessLog.ResumeLayout(False)
        CType(Me.dgSystemAccessLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
