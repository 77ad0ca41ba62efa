<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleGroupTraining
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

    Friend WithEvents grpSearch As WIC.Windows.Common.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblStoreType As System.Windows.Forms.Label
    Friend WithEvents lstStoreType As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeOfTraining As System.Windows.Forms.Label
    Friend WithEvents grpScheduleGroupTraining As WIC.Windows.Common.GroupBox
    Friend WithEvents cboTypeOfTraining As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrainingDate As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents lstPeerGroup As System.Windows.Forms.ListBox
    Protected WithEvents uccTrainingDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents umeZIP As WIC.Windows.Common.ZipControl
    Friend WithEvents umeVendorID As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents grpVendorAddress As WIC.Windows.Common.GroupBox
    Friend WithEvents lvTraining As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkPrintRoster As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrintLetters As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduleGroupTraining))
        Me.grpScheduleGroupTraining = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lvTraining = New System.Windows.Forms.ListView
        Me.grpSearch = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeVendorID = New WIC.Windows.Common.MaskableTextBox
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.lstPeerGroup = New System.Windows.Forms.ListBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.grpVendorAddress = New WIC.Windows.Common.GroupBox(Me.components)
        Me.umeZIP = New WIC.Windows.Common.ZipControl
        Me.lblZIP = New System.Windows.Forms.Label
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.cboCounty = New System.Windows.Forms.ComboBox
        Me.lblCounty = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.lblStoreType = New System.Windows.Forms.Label
        Me.lstStoreType = New System.Windows.Forms.ListBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblTypeOfTraining = New System.Windows.Forms.Label
        Me.cboTypeOfTraining = New System.Windows.Forms.ComboBox
        Me.lblTrainingDate = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccTrainingDate = New WIC.Windows.Common.CalendarControl
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkPrintRoster = New System.Windows.Forms.CheckBox
        Me.chkPrintLetters = New System.Windows.Forms.CheckBox
        Me.grpScheduleGroupTraining.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.grpVendorAddress.SuspendLayout()
        CType(Me.uccTrainingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpScheduleGroupTraining
        '
        Me.grpScheduleGroupTraining.Controls.Add(Me.lvTraining)
        Me.grpScheduleGroupTraining.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduleGroupTraining.Location = New System.Drawing.Point(8, 240)
        Me.grpScheduleGroupTraining.Name = "grpScheduleGroupTraining"
        Me.grpScheduleGroupTraining.Size = New System.Drawing.Size(640, 248)
        Me.grpScheduleGroupTraining.TabIndex = 5
        Me.grpScheduleGroupTraining.TabStop = False
        Me.grpScheduleGroupTraining.Text = "Schedule Group Training"
        '
        'lvTraining
        '
        Me.lvTraining.HideSelection = False
        Me.lvTraining.Location = New System.Drawing.Point(14, 30)
        Me.lvTraining.Name = "lvTraining"
        Me.lvTraining.Size = New System.Drawing.Size(604, 200)
        Me.lvTraining.TabIndex = 0
        Me.lvTraining.Tag = "Training"
        Me.lvTraining.UseCompatibleStateImageBehavior = False
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.umeVendorID)
        Me.grpSearch.Controls.Add(Me.lblPeerGroup)
        Me.grpSearch.Controls.Add(Me.lstPeerGroup)
        Me.grpSearch.Controls.Add(Me.btnSearch)
        Me.grpSearch.Controls.Add(Me.grpVendorAddress)
        Me.grpSearch.Controls.Add(Me.lblVendorID)
        Me.grpSearch.Controls.Add(Me.lblStoreType)
        Me.grpSearch.Controls.Add(Me.lstStoreType)
        Me.grpSearch.Controls.Add(Me.lblStatus)
        Me.grpSearch.Controls.Add(Me.cboStatus)
        Me.grpSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSearch.Location = New System.Drawing.Point(8, 4)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(640, 168)
        Me.grpSearch.TabIndex = 0
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Search Criteria"
        '
        'umeVendorID
        '
        Me.umeVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.umeVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeVendorID.Location = New System.Drawing.Point(76, 24)
        Me.umeVendorID.Name = "umeVendorID"
        Me.umeVendorID.Pattern = Nothing
        Me.umeVendorID.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeVendorID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeVendorID.Size = New System.Drawing.Size(100, 20)
        Me.umeVendorID.TabIndex = 1
        Me.umeVendorID.Tag = "VendorId"
        Me.umeVendorID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.Location = New System.Drawing.Point(404, 20)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(64, 23)
        Me.lblPeerGroup.TabIndex = 4
        Me.lblPeerGroup.Text = "Peer Group"
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstPeerGroup
        '
        Me.lstPeerGroup.FormattingEnabled = True
        Me.lstPeerGroup.Location = New System.Drawing.Point(472, 20)
        Me.lstPeerGroup.Name = "lstPeerGroup"
        Me.lstPeerGroup.ScrollAlwaysVisible = True
        Me.lstPeerGroup.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstPeerGroup.Size = New System.Drawing.Size(152, 56)
        Me.lstPeerGroup.TabIndex = 5
        Me.lstPeerGroup.Tag = "PeerGroup"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(548, 128)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "&Search"
        '
        'grpVendorAddress
        '
        Me.grpVendorAddress.Controls.Add(Me.umeZIP)
        Me.grpVendorAddress.Controls.Add(Me.lblZIP)
        Me.grpVendorAddress.Controls.Add(Me.cboCity)
        Me.grpVendorAddress.Controls.Add(Me.lblCity)
        Me.grpVendorAddress.Controls.Add(Me.cboCounty)
        Me.grpVendorAddress.Controls.Add(Me.lblCounty)
        Me.grpVendorAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVendorAddress.Location = New System.Drawing.Point(12, 76)
        Me.grpVendorAddress.Name = "grpVendorAddress"
        Me.grpVendorAddress.Size = New System.Drawing.Size(420, 80)
        Me.grpVendorAddress.TabIndex = 5
        Me.grpVendorAddress.TabStop = False
        Me.grpVendorAddress.Text = "Vendor Address"
        '
        'umeZIP
        '
        Me.umeZIP.Location = New System.Drawing.Point(340, 48)
        Me.umeZIP.Mask = "99999-9999"
        Me.umeZIP.Name = "umeZIP"
        Me.umeZIP.Size = New System.Drawing.Size(72, 20)
        Me.umeZIP.TabIndex = 11
        Me.umeZIP.Tag = "ZIP"
        Me.umeZIP.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblZIP
        '
        Me.lblZIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZIP.Location = New System.Drawing.Point(312, 48)
        Me.lblZIP.Name = "lblZIP"
        Me.lblZIP.Size = New System.Drawing.Size(24, 23)
        Me.lblZIP.TabIndex = 10
        Me.lblZIP.Text = "ZIP"
        Me.lblZIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCity
        '
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Location = New System.Drawing.Point(68, 48)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(240, 21)
        Me.cboCity.TabIndex = 9
        Me.cboCity.Tag = "City"
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(12, 48)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(52, 23)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCounty
        '
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.Location = New System.Drawing.Point(68, 20)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(240, 21)
        Me.cboCounty.TabIndex = 7
        Me.cboCounty.Tag = "County"
        '
        'lblCounty
        '
        Me.lblCounty.Location = New System.Drawing.Point(12, 20)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(52, 23)
        Me.lblCounty.TabIndex = 6
        Me.lblCounty.Text = "County"
        Me.lblCounty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(12, 20)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(56, 23)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStoreType
        '
        Me.lblStoreType.Location = New System.Drawing.Point(184, 20)
        Me.lblStoreType.Name = "lblStoreType"
        Me.lblStoreType.Size = New System.Drawing.Size(64, 23)
        Me.lblStoreType.TabIndex = 2
        Me.lblStoreType.Text = "Store Type"
        Me.lblStoreType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstStoreType
        '
        Me.lstStoreType.Location = New System.Drawing.Point(252, 20)
        Me.lstStoreType.Name = "lstStoreType"
        Me.lstStoreType.ScrollAlwaysVisible = True
        Me.lstStoreType.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstStoreType.Size = New System.Drawing.Size(148, 56)
        Me.lstStoreType.TabIndex = 3
        Me.lstStoreType.Tag = "StoreType"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(404, 95)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(64, 23)
        Me.lblStatus.TabIndex = 12
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Location = New System.Drawing.Point(472, 95)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(152, 21)
        Me.cboStatus.TabIndex = 13
        Me.cboStatus.Tag = "Status"
        '
        'lblTypeOfTraining
        '
        Me.lblTypeOfTraining.Location = New System.Drawing.Point(8, 184)
        Me.lblTypeOfTraining.Name = "lblTypeOfTraining"
        Me.lblTypeOfTraining.Size = New System.Drawing.Size(88, 23)
        Me.lblTypeOfTraining.TabIndex = 0
        Me.lblTypeOfTraining.Text = "Training Type"
        Me.lblTypeOfTraining.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTypeOfTraining
        '
        Me.cboTypeOfTraining.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeOfTraining.Location = New System.Drawing.Point(112, 184)
        Me.cboTypeOfTraining.Name = "cboTypeOfTraining"
        Me.cboTypeOfTraining.Size = New System.Drawing.Size(130, 21)
        Me.cboTypeOfTraining.TabIndex = 1
        Me.cboTypeOfTraining.Tag = "TrainingType"
        '
        'lblTrainingDate
        '
        Me.lblTrainingDate.Location = New System.Drawing.Point(244, 184)
        Me.lblTrainingDate.Name = "lblTrainingDate"
        Me.lblTrainingDate.Size = New System.Drawing.Size(72, 23)
        Me.lblTrainingDate.TabIndex = 0
        Me.lblTrainingDate.Text = "Training Date"
        Me.lblTrainingDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(491, 496)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(571, 496)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'uccTrainingDate
        '
        Me.uccTrainingDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccTrainingDate.DateButtons.Add(DateButton1)
        Me.uccTrainingDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccTrainingDate.Location = New System.Drawing.Point(320, 184)
        Me.uccTrainingDate.Name = "uccTrainingDate"
        Me.uccTrainingDate.NonAutoSizeHeight = 24
        Me.uccTrainingDate.NullDateLabel = ""
        Me.uccTrainingDate.Size = New System.Drawing.Size(88, 21)
        Me.uccTrainingDate.TabIndex = 2
        Me.uccTrainingDate.Tag = "TrainingDate"
        Me.uccTrainingDate.Value = resources.GetObject("uccTrainingDate.Value")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'chkPrintRoster
        '
        Me.chkPrintRoster.Location = New System.Drawing.Point(427, 184)
        Me.chkPrintRoster.Name = "chkPrintRoster"
        Me.chkPrintRoster.Size = New System.Drawing.Size(142, 18)
        Me.chkPrintRoster.TabIndex = 3
        Me.chkPrintRoster.Text = "Print Training Roster"
        Me.chkPrintRoster.UseVisualStyleBackColor = True
        '
        'chkPrintLetters
        '
        Me.chkPrintLetters.Location = New System.Drawing.Point(427, 203)
        Me.chkPrintLetters.Name = "chkPrintLetters"
        Me.chkPrintLetters.Size = New System.Drawing.Size(142, 18)
        Me.chkPrintLetters.TabIndex = 4
        Me.chkPrintLetters.Text = "Print Letters"
        Me.chkPrintLetters.UseVisualStyleBackColor = True
        '
        'frmScheduleGroupTraining
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(660, 532)
        Me.Controls.Add(Me.chkPrintLetters)
        Me.Controls.Add(Me.chkPrintRoster)
        Me.Controls.Add(Me.uccTrainingDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblTrainingDate)
        Me.Controls.Add(Me.cboTypeOfTraining)
        Me.Controls.Add(Me.lblTypeOfTraining)
        Me.Controls.Add(Me.grpScheduleGroupTraining)
        Me.Controls.Add(Me.grpSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Schedule_Training_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduleGroupTraining"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schedule Group Training"
        Me.grpScheduleGroupTraining.ResumeLayout(False)
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpVendorAddress.ResumeLayout(False)
        Me.grpVendorAddress.PerformLayout()
        CType(Me.uccTrainingDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
