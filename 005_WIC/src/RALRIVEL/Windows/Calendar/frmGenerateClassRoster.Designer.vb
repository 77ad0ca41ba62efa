Namespace WIC.Windows.Calendar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateClassRoster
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
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents grpGroupClasses As System.Windows.Forms.GroupBox
    Friend WithEvents dgGroupClasses As WIC.Windows.Common.DataGrid
    Friend WithEvents umvMultiCalendar As WIC.Windows.Common.MultipleMonthCalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents uclUltraCalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents tlpGridLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblGridTitle As WIC.Windows.Common.CenteredLabelControl
    Friend WithEvents uciUltraCalendarInfo As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlCalendar = New System.Windows.Forms.Panel
        Me.umvMultiCalendar = New WIC.Windows.Common.MultipleMonthCalendarControl
        Me.uciUltraCalendarInfo = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclUltraCalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.grpGroupClasses = New System.Windows.Forms.GroupBox
        Me.tlpGridLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.dgGroupClasses = New WIC.Windows.Common.DataGrid
        Me.lblGridTitle = New WIC.Windows.Common.CenteredLabelControl
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkSelectAll = New System.Windows.Forms.CheckBox
        Me.pnlCalendar.SuspendLayout()
        CType(Me.umvMultiCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGroupClasses.SuspendLayout()
        Me.tlpGridLayout.SuspendLayout()
        CType(Me.dgGroupClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCalendar
        '
        Me.pnlCalendar.Controls.Add(Me.umvMultiCalendar)
        Me.HelpProvider1.SetHelpKeyword(Me.pnlCalendar, "Clinic/Generate_Group_Class_Roster_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.pnlCalendar, System.Windows.Forms.HelpNavigator.Topic)
        Me.pnlCalendar.Location = New System.Drawing.Point(8, 37)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.HelpProvider1.SetShowHelp(Me.pnlCalendar, True)
        Me.pnlCalendar.Size = New System.Drawing.Size(548, 167)
        Me.pnlCalendar.TabIndex = 5
        '
        'umvMultiCalendar
        '
        Me.umvMultiCalendar.BackColor = System.Drawing.SystemColors.Window
        Me.umvMultiCalendar.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.umvMultiCalendar.BorderStyleDay = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.umvMultiCalendar.CalendarInfo = Me.uciUltraCalendarInfo
        Me.umvMultiCalendar.CalendarLook = Me.uclUltraCalendarLook
        Me.umvMultiCalendar.Location = New System.Drawing.Point(36, 16)
        Me.umvMultiCalendar.MonthDimensions = New System.Drawing.Size(3, 1)
        Me.umvMultiCalendar.Name = "umvMultiCalendar"
        Me.umvMultiCalendar.Size = New System.Drawing.Size(468, 133)
        Me.umvMultiCalendar.TabIndex = 0
        Me.umvMultiCalendar.TrailingDaysVisible = False
        '
        'uciUltraCalendarInfo
        '
        '
        'uciUltraCalendarInfo.DataBindingsForAppointments
        '
        Me.uciUltraCalendarInfo.DataBindingsForAppointments.BindingContextControl = Me
        '
        'uciUltraCalendarInfo.DataBindingsForOwners
        '
        Me.uciUltraCalendarInfo.DataBindingsForOwners.BindingContextControl = Me
        '
        'uclUltraCalendarLook
        '
        Appearance1.BackColor = System.Drawing.Color.Gray
        Appearance1.BackColorDisabled = System.Drawing.SystemColors.ControlDark
        Appearance1.BackColorDisabled2 = System.Drawing.SystemColors.ControlDark
        Appearance1.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.WindowText
        Me.uclUltraCalendarLook.DayAppearance = Appearance1
        Appearance2.ForeColor = System.Drawing.Color.Gray
        Me.uclUltraCalendarLook.DayOfWeekHeaderAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.Green
        Appearance3.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance3.ForeColorDisabled = System.Drawing.SystemColors.WindowText
        Me.uclUltraCalendarLook.TodayAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.SystemColors.ControlDark
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackColorDisabled = System.Drawing.SystemColors.ControlDark
        Appearance4.BackColorDisabled2 = System.Drawing.SystemColors.ControlDark
        Appearance4.ForeColor = System.Drawing.SystemColors.WindowText
        Appearance4.ForeColorDisabled = System.Drawing.SystemColors.WindowText
        Me.uclUltraCalendarLook.TrailingDayAppearance = Appearance4
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(276, 8)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(284, 21)
        Me.cboClinic.TabIndex = 4
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(236, 12)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(36, 14)
        Me.lblClinic.TabIndex = 3
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMonth
        '
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Location = New System.Drawing.Point(40, 8)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(92, 21)
        Me.cboMonth.TabIndex = 1
        Me.cboMonth.Tag = "Month"
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(4, 8)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(32, 20)
        Me.lblDate.TabIndex = 0
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboYear
        '
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Location = New System.Drawing.Point(136, 8)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(68, 21)
        Me.cboYear.TabIndex = 2
        Me.cboYear.Tag = "Month"
        '
        'grpGroupClasses
        '
        Me.grpGroupClasses.Controls.Add(Me.tlpGridLayout)
        Me.grpGroupClasses.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpGroupClasses.Location = New System.Drawing.Point(6, 210)
        Me.grpGroupClasses.Name = "grpGroupClasses"
        Me.grpGroupClasses.Size = New System.Drawing.Size(550, 230)
        Me.grpGroupClasses.TabIndex = 6
        Me.grpGroupClasses.TabStop = False
        '
        'tlpGridLayout
        '
        Me.tlpGridLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpGridLayout.ColumnCount = 1
        Me.tlpGridLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGridLayout.Controls.Add(Me.dgGroupClasses, 0, 1)
        Me.tlpGridLayout.Controls.Add(Me.lblGridTitle, 0, 0)
        Me.tlpGridLayout.Location = New System.Drawing.Point(4, 11)
        Me.tlpGridLayout.Name = "tlpGridLayout"
        Me.tlpGridLayout.RowCount = 2
        Me.tlpGridLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpGridLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGridLayout.Size = New System.Drawing.Size(540, 213)
        Me.tlpGridLayout.TabIndex = 7
        '
        'dgGroupClasses
        '
        Me.dgGroupClasses.AllowNavigation = False
        Me.dgGroupClasses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgGroupClasses.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgGroupClasses.CaptionBackColor = System.Drawing.SystemColors.Control
        Me.dgGroupClasses.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.dgGroupClasses.CaptionForeColor = System.Drawing.Color.Black
        Me.dgGroupClasses.CaptionVisible = False
        Me.dgGroupClasses.DataMember = ""
        Me.dgGroupClasses.HeaderForeColor = System.Drawing.Color.Black
        Me.dgGroupClasses.Location = New System.Drawing.Point(3, 35)
        Me.dgGroupClasses.Mode = WIC.Windows.Common.SelectionMode.FullRow
        Me.dgGroupClasses.Name = "dgGroupClasses"
        Me.dgGroupClasses.RowHeadersVisible = False
        Me.dgGroupClasses.Size = New System.Drawing.Size(534, 175)
        Me.dgGroupClasses.TabIndex = 6
        Me.dgGroupClasses.Tag = "GroupClass"
        '
        'lblGridTitle
        '
        Me.lblGridTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblGridTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblGridTitle.Name = "lblGridTitle"
        Me.lblGridTitle.Size = New System.Drawing.Size(534, 32)
        Me.lblGridTitle.TabIndex = 7
        Me.lblGridTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(400, 448)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "OK"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(484, 448)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Cancel"
        '
        'chkSelectAll
        '
        Me.chkSelectAll.AutoSize = True
        Me.chkSelectAll.Location = New System.Drawing.Point(276, 452)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(114, 17)
        Me.chkSelectAll.TabIndex = 7
        Me.chkSelectAll.Text = "Print for Entire Day"
        Me.chkSelectAll.UseVisualStyleBackColor = True
        '
        'frmGenerateClassRoster
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(566, 480)
        Me.Controls.Add(Me.chkSelectAll)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpGroupClasses)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Generate_Group_Class_Roster_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateClassRoster"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlCalendar.ResumeLayout(False)
        CType(Me.umvMultiCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGroupClasses.ResumeLayout(False)
        Me.tlpGridLayout.ResumeLayout(False)
        CType(Me.dgGroupClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
