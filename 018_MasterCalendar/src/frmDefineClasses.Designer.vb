Partial Class frmDefineClasses
#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblServiceSiteValue As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents grpClassInformation As WIC.Windows.Common.GroupBox
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSeats As System.Windows.Forms.Label
    Friend WithEvents lblTopic As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents nudDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents dgScheduledClasses As WIC.Windows.Common.DataGrid
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cboTopic As System.Windows.Forms.ComboBox
    Friend WithEvents grpScheduleClasses As WIC.Windows.Common.GroupBox
    Friend WithEvents umeClassTime As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSeats As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents CtlDaysSelection As WIC.Windows.Calendar.ctlDaysSelection
    Friend WithEvents CtlWeeksSelection As WIC.Windows.Calendar.ctlWeeksSelection
    Friend WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents lblApplyFrom As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDefineClasses))
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblServiceSiteValue = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.grpClassInformation = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeSeats = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeClassTime = New WIC.Windows.Common.UltraMaskedEditControl
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.cboTopic = New System.Windows.Forms.ComboBox
        Me.nudDuration = New System.Windows.Forms.NumericUpDown
        Me.cboResource = New System.Windows.Forms.ComboBox
        Me.lblTopic = New System.Windows.Forms.Label
        Me.lblSeats = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblResource = New System.Windows.Forms.Label
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.grpScheduleClasses = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgScheduledClasses = New WIC.Windows.Common.DataGrid
        Me.CtlDaysSelection = New WIC.Windows.Calendar.ctlDaysSelection
        Me.CtlWeeksSelection = New WIC.Windows.Calendar.ctlWeeksSelection
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.lblApplyFrom = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpClassInformation.SuspendLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpScheduleClasses.SuspendLayout()
        CType(Me.dgScheduledClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(28, 12)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(36, 21)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(402, 428)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(482, 428)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'lblServiceSiteValue
        '
        Me.lblServiceSiteValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteValue.Location = New System.Drawing.Point(68, 12)
        Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
        Me.lblServiceSiteValue.Size = New System.Drawing.Size(492, 21)
        Me.lblServiceSiteValue.TabIndex = 0
        Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(564, 428)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "&Apply"
        '
        'grpClassInformation
        '
        Me.grpClassInformation.Controls.Add(Me.umeSeats)
        Me.grpClassInformation.Controls.Add(Me.umeClassTime)
        Me.grpClassInformation.Controls.Add(Me.cboLanguage)
        Me.grpClassInformation.Controls.Add(Me.cboTopic)
        Me.grpClassInformation.Controls.Add(Me.nudDuration)
        Me.grpClassInformation.Controls.Add(Me.cboResource)
        Me.grpClassInformation.Controls.Add(Me.lblTopic)
        Me.grpClassInformation.Controls.Add(Me.lblSeats)
        Me.grpClassInformation.Controls.Add(Me.Label2)
        Me.grpClassInformation.Controls.Add(Me.lblTime)
        Me.grpClassInformation.Controls.Add(Me.lblResource)
        Me.grpClassInformation.Controls.Add(Me.lblLanguage)
        Me.grpClassInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpClassInformation.Location = New System.Drawing.Point(8, 192)
        Me.grpClassInformation.Name = "grpClassInformation"
        Me.grpClassInformation.Size = New System.Drawing.Size(204, 184)
        Me.grpClassInformation.TabIndex = 1
        Me.grpClassInformation.TabStop = False
        Me.grpClassInformation.Text = "Class Information"
        '
        'umeSeats
        '
        Me.umeSeats.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.PositiveInteger
        Me.umeSeats.InputMask = "99"
        Me.umeSeats.Location = New System.Drawing.Point(72, 100)
        Me.umeSeats.Name = "umeSeats"
        Me.umeSeats.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSeats.Size = New System.Drawing.Size(24, 20)
        Me.umeSeats.TabIndex = 7
        Me.umeSeats.Tag = "Seats"
        '
        'umeClassTime
        '
        Me.umeClassTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeClassTime.InputMask = "hh:mm tt"
        Me.umeClassTime.Location = New System.Drawing.Point(72, 52)
        Me.umeClassTime.Name = "umeClassTime"
        Me.umeClassTime.Size = New System.Drawing.Size(52, 20)
        Me.umeClassTime.TabIndex = 5
        Me.umeClassTime.Tag = "ClassTime"
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.Location = New System.Drawing.Point(72, 151)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(121, 21)
        Me.cboLanguage.TabIndex = 9
        Me.cboLanguage.Tag = "Language"
        '
        'cboTopic
        '
        Me.cboTopic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTopic.Location = New System.Drawing.Point(72, 125)
        Me.cboTopic.Name = "cboTopic"
        Me.cboTopic.Size = New System.Drawing.Size(121, 21)
        Me.cboTopic.TabIndex = 8
        Me.cboTopic.Tag = "Topic"
        '
        'nudDuration
        '
        Me.nudDuration.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDuration.Location = New System.Drawing.Point(72, 75)
        Me.nudDuration.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudDuration.Name = "nudDuration"
        Me.nudDuration.Size = New System.Drawing.Size(56, 20)
        Me.nudDuration.TabIndex = 6
        Me.nudDuration.Tag = "Duration"
        '
        'cboResource
        '
        Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResource.Location = New System.Drawing.Point(72, 24)
        Me.cboResource.Name = "cboResource"
        Me.cboResource.Size = New System.Drawing.Size(121, 21)
        Me.cboResource.TabIndex = 4
        Me.cboResource.Tag = "Resource"
        '
        'lblTopic
        '
        Me.lblTopic.Location = New System.Drawing.Point(12, 125)
        Me.lblTopic.Name = "lblTopic"
        Me.lblTopic.Size = New System.Drawing.Size(56, 21)
        Me.lblTopic.TabIndex = 0
        Me.lblTopic.Text = "Topic"
        Me.lblTopic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeats
        '
        Me.lblSeats.Location = New System.Drawing.Point(12, 100)
        Me.lblSeats.Name = "lblSeats"
        Me.lblSeats.Size = New System.Drawing.Size(56, 21)
        Me.lblSeats.TabIndex = 0
        Me.lblSeats.Text = "Seats"
        Me.lblSeats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Duration"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(12, 50)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(56, 21)
        Me.lblTime.TabIndex = 0
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResource
        '
        Me.lblResource.Location = New System.Drawing.Point(12, 24)
        Me.lblResource.Name = "lblResource"
        Me.lblResource.Size = New System.Drawing.Size(56, 21)
        Me.lblResource.TabIndex = 0
        Me.lblResource.Text = "Resource"
        Me.lblResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(12, 151)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(56, 21)
        Me.lblLanguage.TabIndex = 0
        Me.lblLanguage.Text = "Language"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpScheduleClasses
        '
        Me.grpScheduleClasses.Controls.Add(Me.dgScheduledClasses)
        Me.grpScheduleClasses.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduleClasses.Location = New System.Drawing.Point(8, 48)
        Me.grpScheduleClasses.Name = "grpScheduleClasses"
        Me.grpScheduleClasses.Size = New System.Drawing.Size(632, 136)
        Me.grpScheduleClasses.TabIndex = 0
        Me.grpScheduleClasses.TabStop = False
        Me.grpScheduleClasses.Text = "Previously Scheduled Classes for Selected Resource"
        '
        'dgScheduledClasses
        '
        Me.dgScheduledClasses.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgScheduledClasses.CaptionVisible = False
        Me.dgScheduledClasses.DataMember = ""
        Me.dgScheduledClasses.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgScheduledClasses.Location = New System.Drawing.Point(12, 16)
        Me.dgScheduledClasses.Mode = WIC.Windows.Common.SelectionMode.Select
        Me.dgScheduledClasses.Name = "dgScheduledClasses"
        Me.dgScheduledClasses.ReadOnly = True
        Me.dgScheduledClasses.Size = New System.Drawing.Size(608, 112)
        Me.dgScheduledClasses.TabIndex = 1
        Me.dgScheduledClasses.Tag = "ScheduledClasses"
        '
        'CtlDaysSelection
        '
        Me.CtlDaysSelection.Location = New System.Drawing.Point(224, 285)
        Me.CtlDaysSelection.Name = "CtlDaysSelection"
        Me.CtlDaysSelection.Size = New System.Drawing.Size(416, 92)
        Me.CtlDaysSelection.TabIndex = 3
        '
        'CtlWeeksSelection
        '
        Me.CtlWeeksSelection.Location = New System.Drawing.Point(222, 188)
        Me.CtlWeeksSelection.Name = "CtlWeeksSelection"
        Me.CtlWeeksSelection.Size = New System.Drawing.Size(416, 96)
        Me.CtlWeeksSelection.TabIndex = 2
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(229, 386)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 4
        '
        'lblApplyFrom
        '
        Me.lblApplyFrom.AutoSize = True
        Me.lblApplyFrom.Location = New System.Drawing.Point(164, 391)
        Me.lblApplyFrom.Name = "lblApplyFrom"
        Me.lblApplyFrom.Size = New System.Drawing.Size(58, 16)
        Me.lblApplyFrom.TabIndex = 0
        Me.lblApplyFrom.Text = "Apply from"
        Me.lblApplyFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDefineClasses
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(646, 459)
        Me.Controls.Add(Me.lblApplyFrom)
        Me.Controls.Add(Me.CtlDateRange)
        Me.Controls.Add(Me.CtlWeeksSelection)
        Me.Controls.Add(Me.CtlDaysSelection)
        Me.Controls.Add(Me.grpScheduleClasses)
        Me.Controls.Add(Me.grpClassInformation)
        Me.Controls.Add(Me.lblServiceSiteValue)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Define_Group_Education_Classes_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefineClasses"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Define Group Education Classes"
        Me.grpClassInformation.ResumeLayout(False)
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpScheduleClasses.ResumeLayout(False)
        CType(Me.dgScheduledClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
