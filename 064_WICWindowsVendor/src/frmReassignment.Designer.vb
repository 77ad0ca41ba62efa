<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReassignment
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblVendorID As WIC.Windows.Common.LabelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnSearch As WIC.Windows.Common.ButtonControl
    Friend WithEvents tvReassign As WIC.Windows.Vendor.WicTreeView
    Friend WithEvents btnPreview As WIC.Windows.Common.ButtonControl
    Friend WithEvents umeVendorID As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblContractDateRange As WIC.Windows.Common.LabelControl
    Friend WithEvents cboContractDateRange As System.Windows.Forms.ComboBox
    Friend WithEvents grpSearch As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents umeStampNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblVendorStampNumber As WIC.Windows.Common.LabelControl
    Friend WithEvents grpSearchResult As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lblVendorAddressData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendorAddress As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorNameData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendorName As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorStateData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendorState As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorCityData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblCity As WIC.Windows.Common.LabelControl
    Friend WithEvents lblVendorZipData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblVendorZip As WIC.Windows.Common.LabelControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpEventLog As WIC.Windows.Common.GroupBoxControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVendorID = New WIC.Windows.Common.LabelControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnSearch = New WIC.Windows.Common.ButtonControl
        Me.grpEventLog = New WIC.Windows.Common.GroupBoxControl
        Me.lblContractDateRange = New WIC.Windows.Common.LabelControl
        Me.cboContractDateRange = New System.Windows.Forms.ComboBox
        Me.tvReassign = New WIC.Windows.Vendor.WicTreeView
        Me.btnPreview = New WIC.Windows.Common.ButtonControl
        Me.umeVendorID = New WIC.Windows.Common.MaskableTextBox
        Me.grpSearch = New WIC.Windows.Common.GroupBoxControl
        Me.umeStampNumber = New WIC.Windows.Common.MaskableTextBox
        Me.lblVendorStampNumber = New WIC.Windows.Common.LabelControl
        Me.grpSearchResult = New WIC.Windows.Common.GroupBoxControl
        Me.lblVendorZipData = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendorZip = New WIC.Windows.Common.LabelControl
        Me.lblVendorStateData = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendorState = New WIC.Windows.Common.LabelControl
        Me.lblVendorCityData = New WIC.Windows.Common.ValueLabelControl
        Me.lblCity = New WIC.Windows.Common.LabelControl
        Me.lblVendorAddressData = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendorAddress = New WIC.Windows.Common.LabelControl
        Me.lblVendorNameData = New WIC.Windows.Common.ValueLabelControl
        Me.lblVendorName = New WIC.Windows.Common.LabelControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpEventLog.SuspendLayout()
        Me.grpSearch.SuspendLayout()
        Me.grpSearchResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVendorID
        '
        Me.lblVendorID.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorID.Location = New System.Drawing.Point(179, 24)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorID.Size = New System.Drawing.Size(87, 20)
        Me.lblVendorID.TabIndex = 1
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(322, 576)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(415, 576)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSearch.Image = Nothing
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSearch.Location = New System.Drawing.Point(387, 23)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpEventLog
        '
        Me.grpEventLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEventLog.Controls.Add(Me.lblContractDateRange)
        Me.grpEventLog.Controls.Add(Me.cboContractDateRange)
        Me.grpEventLog.Controls.Add(Me.tvReassign)
        Me.grpEventLog.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpEventLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpEventLog.Location = New System.Drawing.Point(12, 217)
        Me.grpEventLog.Name = "grpEventLog"
        Me.grpEventLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpEventLog.Size = New System.Drawing.Size(478, 344)
        Me.grpEventLog.TabIndex = 6
        Me.grpEventLog.TabStop = False
        Me.grpEventLog.Tag = "EventLog"
        Me.grpEventLog.Text = "Event Log"
        '
        'lblContractDateRange
        '
        Me.lblContractDateRange.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblContractDateRange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblContractDateRange.Location = New System.Drawing.Point(15, 32)
        Me.lblContractDateRange.Name = "lblContractDateRange"
        Me.lblContractDateRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContractDateRange.Size = New System.Drawing.Size(132, 20)
        Me.lblContractDateRange.TabIndex = 18
        Me.lblContractDateRange.Text = "Contract Period"
        Me.lblContractDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboContractDateRange
        '
        Me.cboContractDateRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContractDateRange.Location = New System.Drawing.Point(157, 30)
        Me.cboContractDateRange.Name = "cboContractDateRange"
        Me.cboContractDateRange.Size = New System.Drawing.Size(210, 21)
        Me.cboContractDateRange.TabIndex = 5
        '
        'tvReassign
        '
        Me.tvReassign.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvReassign.HideSelection = False
        Me.tvReassign.Indent = 19
        Me.tvReassign.Location = New System.Drawing.Point(15, 70)
        Me.tvReassign.Name = "tvReassign"
        Me.tvReassign.SelectedNode = Nothing
        Me.tvReassign.Size = New System.Drawing.Size(447, 256)
        Me.tvReassign.TabIndex = 6
        Me.tvReassign.Tag = "tvReassign"
        Me.tvReassign.VendorEvents = Nothing
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreview.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnPreview.Image = Nothing
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPreview.Location = New System.Drawing.Point(12, 577)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'umeVendorID
        '
        Me.umeVendorID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeVendorID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeVendorID.Location = New System.Drawing.Point(272, 24)
        Me.umeVendorID.Name = "umeVendorID"
        Me.umeVendorID.Pattern = Nothing
        Me.umeVendorID.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeVendorID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeVendorID.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeVendorID.Size = New System.Drawing.Size(68, 20)
        Me.umeVendorID.TabIndex = 3
        Me.umeVendorID.Tag = "VendorId"
        Me.umeVendorID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.umeStampNumber)
        Me.grpSearch.Controls.Add(Me.umeVendorID)
        Me.grpSearch.Controls.Add(Me.lblVendorStampNumber)
        Me.grpSearch.Controls.Add(Me.btnSearch)
        Me.grpSearch.Controls.Add(Me.lblVendorID)
        Me.grpSearch.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpSearch.Location = New System.Drawing.Point(12, 12)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpSearch.Size = New System.Drawing.Size(478, 64)
        Me.grpSearch.TabIndex = 1
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Search"
        '
        'umeStampNumber
        '
        Me.umeStampNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.umeStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeStampNumber.Location = New System.Drawing.Point(105, 24)
        Me.umeStampNumber.Name = "umeStampNumber"
        Me.umeStampNumber.Pattern = Nothing
        Me.umeStampNumber.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeStampNumber.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeStampNumber.Size = New System.Drawing.Size(68, 20)
        Me.umeStampNumber.TabIndex = 2
        Me.umeStampNumber.Tag = "StampNumber"
        Me.umeStampNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblVendorStampNumber
        '
        Me.lblVendorStampNumber.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorStampNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorStampNumber.Location = New System.Drawing.Point(9, 24)
        Me.lblVendorStampNumber.Name = "lblVendorStampNumber"
        Me.lblVendorStampNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorStampNumber.Size = New System.Drawing.Size(90, 20)
        Me.lblVendorStampNumber.TabIndex = 9
        Me.lblVendorStampNumber.Text = "Stamp Number"
        Me.lblVendorStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSearchResult
        '
        Me.grpSearchResult.Controls.Add(Me.lblVendorZipData)
        Me.grpSearchResult.Controls.Add(Me.lblVendorZip)
        Me.grpSearchResult.Controls.Add(Me.lblVendorStateData)
        Me.grpSearchResult.Controls.Add(Me.lblVendorState)
        Me.grpSearchResult.Controls.Add(Me.lblVendorCityData)
        Me.grpSearchResult.Controls.Add(Me.lblCity)
        Me.grpSearchResult.Controls.Add(Me.lblVendorAddressData)
        Me.grpSearchResult.Controls.Add(Me.lblVendorAddress)
        Me.grpSearchResult.Controls.Add(Me.lblVendorNameData)
        Me.grpSearchResult.Controls.Add(Me.lblVendorName)
        Me.grpSearchResult.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpSearchResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpSearchResult.Location = New System.Drawing.Point(12, 86)
        Me.grpSearchResult.Name = "grpSearchResult"
        Me.grpSearchResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpSearchResult.Size = New System.Drawing.Size(478, 121)
        Me.grpSearchResult.TabIndex = 5
        Me.grpSearchResult.TabStop = False
        Me.grpSearchResult.Text = "Search Result"
        '
        'lblVendorZipData
        '
        Me.lblVendorZipData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorZipData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorZipData.Location = New System.Drawing.Point(368, 93)
        Me.lblVendorZipData.Name = "lblVendorZipData"
        Me.lblVendorZipData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorZipData.Size = New System.Drawing.Size(94, 20)
        Me.lblVendorZipData.TabIndex = 19
        Me.lblVendorZipData.Text = "Vendor ZIP Data"
        Me.lblVendorZipData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorZip
        '
        Me.lblVendorZip.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorZip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorZip.Location = New System.Drawing.Point(324, 93)
        Me.lblVendorZip.Name = "lblVendorZip"
        Me.lblVendorZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorZip.Size = New System.Drawing.Size(43, 20)
        Me.lblVendorZip.TabIndex = 18
        Me.lblVendorZip.Text = "ZIP"
        Me.lblVendorZip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorStateData
        '
        Me.lblVendorStateData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorStateData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorStateData.Location = New System.Drawing.Point(269, 93)
        Me.lblVendorStateData.Name = "lblVendorStateData"
        Me.lblVendorStateData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorStateData.Size = New System.Drawing.Size(47, 20)
        Me.lblVendorStateData.TabIndex = 17
        Me.lblVendorStateData.Text = "ST"
        Me.lblVendorStateData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorState
        '
        Me.lblVendorState.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorState.Location = New System.Drawing.Point(225, 93)
        Me.lblVendorState.Name = "lblVendorState"
        Me.lblVendorState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorState.Size = New System.Drawing.Size(43, 20)
        Me.lblVendorState.TabIndex = 16
        Me.lblVendorState.Text = "State"
        Me.lblVendorState.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorCityData
        '
        Me.lblVendorCityData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorCityData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorCityData.Location = New System.Drawing.Point(62, 93)
        Me.lblVendorCityData.Name = "lblVendorCityData"
        Me.lblVendorCityData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorCityData.Size = New System.Drawing.Size(151, 20)
        Me.lblVendorCityData.TabIndex = 15
        Me.lblVendorCityData.Text = "Vendor City Data"
        Me.lblVendorCityData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCity.Location = New System.Drawing.Point(9, 93)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCity.Size = New System.Drawing.Size(43, 20)
        Me.lblCity.TabIndex = 14
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorAddressData
        '
        Me.lblVendorAddressData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorAddressData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorAddressData.Location = New System.Drawing.Point(62, 52)
        Me.lblVendorAddressData.Name = "lblVendorAddressData"
        Me.lblVendorAddressData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorAddressData.Size = New System.Drawing.Size(400, 31)
        Me.lblVendorAddressData.TabIndex = 20
        Me.lblVendorAddressData.Text = "Vendor Address Data"
        Me.lblVendorAddressData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblVendorAddress
        '
        Me.lblVendorAddress.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorAddress.Location = New System.Drawing.Point(9, 48)
        Me.lblVendorAddress.Name = "lblVendorAddress"
        Me.lblVendorAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorAddress.Size = New System.Drawing.Size(46, 20)
        Me.lblVendorAddress.TabIndex = 12
        Me.lblVendorAddress.Text = "Address"
        Me.lblVendorAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorNameData
        '
        Me.lblVendorNameData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorNameData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorNameData.Location = New System.Drawing.Point(62, 23)
        Me.lblVendorNameData.Name = "lblVendorNameData"
        Me.lblVendorNameData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorNameData.Size = New System.Drawing.Size(400, 18)
        Me.lblVendorNameData.TabIndex = 11
        Me.lblVendorNameData.Text = "Vendor Name Data"
        Me.lblVendorNameData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorName
        '
        Me.lblVendorName.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblVendorName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVendorName.Location = New System.Drawing.Point(12, 22)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVendorName.Size = New System.Drawing.Size(43, 20)
        Me.lblVendorName.TabIndex = 10
        Me.lblVendorName.Text = "Name"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmReassignment
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(505, 612)
        Me.Controls.Add(Me.grpSearchResult)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.grpEventLog)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(494, 586)
        Me.Name = "frmReassignment"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReassignment"
        Me.grpEventLog.ResumeLayout(False)
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.grpSearchResult.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
