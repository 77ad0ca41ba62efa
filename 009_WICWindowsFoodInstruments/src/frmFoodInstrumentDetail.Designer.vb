<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodInstrumentDetail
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

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblStateWICID As System.Windows.Forms.Label
    Friend WithEvents lblNameText As System.Windows.Forms.Label
    Friend WithEvents lblStateWICIDText As System.Windows.Forms.Label
    Friend WithEvents grpFoodInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lblExpirationDateText As System.Windows.Forms.Label
    Friend WithEvents lblExpirationDate As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDateText As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDate As System.Windows.Forms.Label
    Friend WithEvents lblStatusText As System.Windows.Forms.Label
    Friend WithEvents lblIssuedDateText As System.Windows.Forms.Label
    Friend WithEvents lblIssuedDate As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblServiceSiteText As System.Windows.Forms.Label
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumberText As System.Windows.Forms.Label
    Friend WithEvents lblFItypeText As System.Windows.Forms.Label
    Friend WithEvents lblFItype As System.Windows.Forms.Label
    Friend WithEvents lblVoidReasonText As System.Windows.Forms.Label
    Friend WithEvents lblVoidReason As System.Windows.Forms.Label
    Friend WithEvents lblVoidDateText As System.Windows.Forms.Label
    Friend WithEvents lblVoidDate As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmountText As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmount As System.Windows.Forms.Label
    Friend WithEvents lblPaidDateText As System.Windows.Forms.Label
    Friend WithEvents lblPaidDate As System.Windows.Forms.Label
    Friend WithEvents lblLastDateText As System.Windows.Forms.Label
    Friend WithEvents lblLastDate As System.Windows.Forms.Label
    Friend WithEvents lblFirstDateText As System.Windows.Forms.Label
    Friend WithEvents lblFirstDate As System.Windows.Forms.Label
    Friend WithEvents lblStolenDateText As System.Windows.Forms.Label
    Friend WithEvents lblStolenDate As System.Windows.Forms.Label
    Friend WithEvents lblWICStatusText As System.Windows.Forms.Label
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdIDText As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdID As System.Windows.Forms.Label
    Friend WithEvents lblPriorityText As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents grpParticipantInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpVendorInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnFoodItems As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRejectInfo As System.Windows.Forms.Button
    Friend WithEvents lblPercentOverText As System.Windows.Forms.Label
    Friend WithEvents lblPercentOver As System.Windows.Forms.Label
    Friend WithEvents lblStampNumberText As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblAvgPriceText As System.Windows.Forms.Label
    Friend WithEvents lblAvgPrice As System.Windows.Forms.Label
    Friend WithEvents lblVendorNameText As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDText As System.Windows.Forms.Label
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroupText As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents lblMaximumPriceText As System.Windows.Forms.Label
    Friend WithEvents lblMaximumPrice As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblMailed As System.Windows.Forms.Label
    Friend WithEvents lblMailedText As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodInstrumentDetail))
        Me.btnFoodItems = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.grpParticipantInfo = New System.Windows.Forms.GroupBox
        Me.lblPriorityText = New System.Windows.Forms.Label
        Me.lblPriority = New System.Windows.Forms.Label
        Me.lblHouseholdIDText = New System.Windows.Forms.Label
        Me.lblHouseholdID = New System.Windows.Forms.Label
        Me.lblWICStatusText = New System.Windows.Forms.Label
        Me.lblWICStatus = New System.Windows.Forms.Label
        Me.lblNameText = New System.Windows.Forms.Label
        Me.lblStateWICIDText = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblStateWICID = New System.Windows.Forms.Label
        Me.grpFoodInformation = New System.Windows.Forms.GroupBox
        Me.lblMailedText = New System.Windows.Forms.Label
        Me.lblMailed = New System.Windows.Forms.Label
        Me.lblStolenDateText = New System.Windows.Forms.Label
        Me.lblStolenDate = New System.Windows.Forms.Label
        Me.lblVoidReasonText = New System.Windows.Forms.Label
        Me.lblVoidReason = New System.Windows.Forms.Label
        Me.lblVoidDateText = New System.Windows.Forms.Label
        Me.lblVoidDate = New System.Windows.Forms.Label
        Me.lblPaidAmountText = New System.Windows.Forms.Label
        Me.lblPaidAmount = New System.Windows.Forms.Label
        Me.lblPaidDateText = New System.Windows.Forms.Label
        Me.lblPaidDate = New System.Windows.Forms.Label
        Me.lblLastDateText = New System.Windows.Forms.Label
        Me.lblLastDate = New System.Windows.Forms.Label
        Me.lblFirstDateText = New System.Windows.Forms.Label
        Me.lblFirstDate = New System.Windows.Forms.Label
        Me.lblExpirationDateText = New System.Windows.Forms.Label
        Me.lblExpirationDate = New System.Windows.Forms.Label
        Me.lblParticipationDateText = New System.Windows.Forms.Label
        Me.lblParticipationDate = New System.Windows.Forms.Label
        Me.lblStatusText = New System.Windows.Forms.Label
        Me.lblIssuedDateText = New System.Windows.Forms.Label
        Me.lblIssuedDate = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblServiceSiteText = New System.Windows.Forms.Label
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.lblSerialNumberText = New System.Windows.Forms.Label
        Me.lblFItypeText = New System.Windows.Forms.Label
        Me.lblFItype = New System.Windows.Forms.Label
        Me.btnRejectInfo = New System.Windows.Forms.Button
        Me.grpVendorInfo = New System.Windows.Forms.GroupBox
        Me.lblMaximumPriceText = New System.Windows.Forms.Label
        Me.lblMaximumPrice = New System.Windows.Forms.Label
        Me.lblPeerGroupText = New System.Windows.Forms.Label
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.lblPercentOverText = New System.Windows.Forms.Label
        Me.lblPercentOver = New System.Windows.Forms.Label
        Me.lblStampNumberText = New System.Windows.Forms.Label
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblAvgPriceText = New System.Windows.Forms.Label
        Me.lblAvgPrice = New System.Windows.Forms.Label
        Me.lblVendorNameText = New System.Windows.Forms.Label
        Me.lblVendorIDText = New System.Windows.Forms.Label
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpParticipantInfo.SuspendLayout()
        Me.grpFoodInformation.SuspendLayout()
        Me.grpVendorInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFoodItems
        '
        Me.btnFoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFoodItems.Location = New System.Drawing.Point(400, 424)
        Me.btnFoodItems.Name = "btnFoodItems"
        Me.btnFoodItems.Size = New System.Drawing.Size(80, 23)
        Me.btnFoodItems.TabIndex = 2
        Me.btnFoodItems.Text = "&Food Items..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(488, 424)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Location = New System.Drawing.Point(37, 20)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(103, 23)
        Me.lblSerialNumber.TabIndex = 0
        Me.lblSerialNumber.Text = "Benefit Number"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpParticipantInfo
        '
        Me.grpParticipantInfo.Controls.Add(Me.lblPriorityText)
        Me.grpParticipantInfo.Controls.Add(Me.lblPriority)
        Me.grpParticipantInfo.Controls.Add(Me.lblHouseholdIDText)
        Me.grpParticipantInfo.Controls.Add(Me.lblHouseholdID)
        Me.grpParticipantInfo.Controls.Add(Me.lblWICStatusText)
        Me.grpParticipantInfo.Controls.Add(Me.lblWICStatus)
        Me.grpParticipantInfo.Controls.Add(Me.lblNameText)
        Me.grpParticipantInfo.Controls.Add(Me.lblStateWICIDText)
        Me.grpParticipantInfo.Controls.Add(Me.lblName)
        Me.grpParticipantInfo.Controls.Add(Me.lblStateWICID)
        Me.grpParticipantInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpParticipantInfo.Location = New System.Drawing.Point(8, 216)
        Me.grpParticipantInfo.Name = "grpParticipantInfo"
        Me.grpParticipantInfo.Size = New System.Drawing.Size(560, 96)
        Me.grpParticipantInfo.TabIndex = 0
        Me.grpParticipantInfo.TabStop = False
        Me.grpParticipantInfo.Text = "Participant Information"
        '
        'lblPriorityText
        '
        Me.lblPriorityText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPriorityText.Location = New System.Drawing.Point(324, 68)
        Me.lblPriorityText.Name = "lblPriorityText"
        Me.lblPriorityText.Size = New System.Drawing.Size(84, 20)
        Me.lblPriorityText.TabIndex = 0
        Me.lblPriorityText.Text = "3"
        Me.lblPriorityText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(276, 68)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(40, 20)
        Me.lblPriority.TabIndex = 0
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHouseholdIDText
        '
        Me.lblHouseholdIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseholdIDText.Location = New System.Drawing.Point(324, 16)
        Me.lblHouseholdIDText.Name = "lblHouseholdIDText"
        Me.lblHouseholdIDText.Size = New System.Drawing.Size(84, 20)
        Me.lblHouseholdIDText.TabIndex = 0
        Me.lblHouseholdIDText.Text = "11297570"
        Me.lblHouseholdIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHouseholdID
        '
        Me.lblHouseholdID.Location = New System.Drawing.Point(244, 16)
        Me.lblHouseholdID.Name = "lblHouseholdID"
        Me.lblHouseholdID.Size = New System.Drawing.Size(76, 20)
        Me.lblHouseholdID.TabIndex = 0
        Me.lblHouseholdID.Text = "Household ID"
        Me.lblHouseholdID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWICStatusText
        '
        Me.lblWICStatusText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICStatusText.Location = New System.Drawing.Point(140, 68)
        Me.lblWICStatusText.Name = "lblWICStatusText"
        Me.lblWICStatusText.Size = New System.Drawing.Size(88, 20)
        Me.lblWICStatusText.TabIndex = 0
        Me.lblWICStatusText.Text = "Child"
        Me.lblWICStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWICStatus
        '
        Me.lblWICStatus.Location = New System.Drawing.Point(60, 68)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(76, 20)
        Me.lblWICStatus.TabIndex = 0
        Me.lblWICStatus.Tag = ""
        Me.lblWICStatus.Text = "WIC Category"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNameText
        '
        Me.lblNameText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameText.Location = New System.Drawing.Point(140, 44)
        Me.lblNameText.Name = "lblNameText"
        Me.lblNameText.Size = New System.Drawing.Size(404, 20)
        Me.lblNameText.TabIndex = 0
        Me.lblNameText.Text = "DOE, JANE A."
        Me.lblNameText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNameText.UseMnemonic = False
        '
        'lblStateWICIDText
        '
        Me.lblStateWICIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWICIDText.Location = New System.Drawing.Point(140, 20)
        Me.lblStateWICIDText.Name = "lblStateWICIDText"
        Me.lblStateWICIDText.Size = New System.Drawing.Size(84, 20)
        Me.lblStateWICIDText.TabIndex = 0
        Me.lblStateWICIDText.Text = "11297573"
        Me.lblStateWICIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(64, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(72, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWICID
        '
        Me.lblStateWICID.Location = New System.Drawing.Point(64, 20)
        Me.lblStateWICID.Name = "lblStateWICID"
        Me.lblStateWICID.Size = New System.Drawing.Size(72, 20)
        Me.lblStateWICID.TabIndex = 0
        Me.lblStateWICID.Text = "State WIC ID"
        Me.lblStateWICID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpFoodInformation
        '
        Me.grpFoodInformation.Controls.Add(Me.lblMailedText)
        Me.grpFoodInformation.Controls.Add(Me.lblMailed)
        Me.grpFoodInformation.Controls.Add(Me.lblStolenDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblStolenDate)
        Me.grpFoodInformation.Controls.Add(Me.lblVoidReasonText)
        Me.grpFoodInformation.Controls.Add(Me.lblVoidReason)
        Me.grpFoodInformation.Controls.Add(Me.lblVoidDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblVoidDate)
        Me.grpFoodInformation.Controls.Add(Me.lblPaidAmountText)
        Me.grpFoodInformation.Controls.Add(Me.lblPaidAmount)
        Me.grpFoodInformation.Controls.Add(Me.lblPaidDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblPaidDate)
        Me.grpFoodInformation.Controls.Add(Me.lblLastDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblLastDate)
        Me.grpFoodInformation.Controls.Add(Me.lblFirstDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblFirstDate)
        Me.grpFoodInformation.Controls.Add(Me.lblExpirationDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblExpirationDate)
        Me.grpFoodInformation.Controls.Add(Me.lblParticipationDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblParticipationDate)
        Me.grpFoodInformation.Controls.Add(Me.lblStatusText)
        Me.grpFoodInformation.Controls.Add(Me.lblIssuedDateText)
        Me.grpFoodInformation.Controls.Add(Me.lblIssuedDate)
        Me.grpFoodInformation.Controls.Add(Me.lblStatus)
        Me.grpFoodInformation.Controls.Add(Me.lblServiceSiteText)
        Me.grpFoodInformation.Controls.Add(Me.lblServiceSite)
        Me.grpFoodInformation.Controls.Add(Me.lblSerialNumberText)
        Me.grpFoodInformation.Controls.Add(Me.lblFItypeText)
        Me.grpFoodInformation.Controls.Add(Me.lblFItype)
        Me.grpFoodInformation.Controls.Add(Me.lblSerialNumber)
        Me.grpFoodInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodInformation.Location = New System.Drawing.Point(8, 12)
        Me.grpFoodInformation.Name = "grpFoodInformation"
        Me.grpFoodInformation.Size = New System.Drawing.Size(560, 192)
        Me.grpFoodInformation.TabIndex = 0
        Me.grpFoodInformation.TabStop = False
        Me.grpFoodInformation.Text = "Food Instrument Information"
        '
        'lblMailedText
        '
        Me.lblMailedText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMailedText.Location = New System.Drawing.Point(324, 48)
        Me.lblMailedText.Name = "lblMailedText"
        Me.lblMailedText.Size = New System.Drawing.Size(12, 20)
        Me.lblMailedText.TabIndex = 2
        Me.lblMailedText.Text = "N"
        Me.lblMailedText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMailed
        '
        Me.lblMailed.Location = New System.Drawing.Point(224, 48)
        Me.lblMailed.Name = "lblMailed"
        Me.lblMailed.Size = New System.Drawing.Size(96, 20)
        Me.lblMailed.TabIndex = 1
        Me.lblMailed.Text = "Mailed Benefit"
        Me.lblMailed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStolenDateText
        '
        Me.lblStolenDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStolenDateText.Location = New System.Drawing.Point(144, 168)
        Me.lblStolenDateText.Name = "lblStolenDateText"
        Me.lblStolenDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblStolenDateText.TabIndex = 0
        Me.lblStolenDateText.Text = "N/A"
        Me.lblStolenDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStolenDate
        '
        Me.lblStolenDate.AutoSize = True
        Me.lblStolenDate.Location = New System.Drawing.Point(4, 168)
        Me.lblStolenDate.Name = "lblStolenDate"
        Me.lblStolenDate.Size = New System.Drawing.Size(135, 13)
        Me.lblStolenDate.TabIndex = 0
        Me.lblStolenDate.Text = "Reported Lost/Stolen Date"
        Me.lblStolenDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVoidReasonText
        '
        Me.lblVoidReasonText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVoidReasonText.Location = New System.Drawing.Point(324, 144)
        Me.lblVoidReasonText.Name = "lblVoidReasonText"
        Me.lblVoidReasonText.Size = New System.Drawing.Size(64, 20)
        Me.lblVoidReasonText.TabIndex = 0
        Me.lblVoidReasonText.Text = "N/A"
        Me.lblVoidReasonText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVoidReason
        '
        Me.lblVoidReason.Location = New System.Drawing.Point(224, 144)
        Me.lblVoidReason.Name = "lblVoidReason"
        Me.lblVoidReason.Size = New System.Drawing.Size(96, 20)
        Me.lblVoidReason.TabIndex = 0
        Me.lblVoidReason.Text = "Void Reason"
        Me.lblVoidReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVoidDateText
        '
        Me.lblVoidDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVoidDateText.Location = New System.Drawing.Point(144, 144)
        Me.lblVoidDateText.Name = "lblVoidDateText"
        Me.lblVoidDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblVoidDateText.TabIndex = 0
        Me.lblVoidDateText.Text = "N/A"
        Me.lblVoidDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVoidDate
        '
        Me.lblVoidDate.Location = New System.Drawing.Point(48, 144)
        Me.lblVoidDate.Name = "lblVoidDate"
        Me.lblVoidDate.Size = New System.Drawing.Size(92, 20)
        Me.lblVoidDate.TabIndex = 0
        Me.lblVoidDate.Text = "Void Date"
        Me.lblVoidDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaidAmountText
        '
        Me.lblPaidAmountText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPaidAmountText.Location = New System.Drawing.Point(324, 120)
        Me.lblPaidAmountText.Name = "lblPaidAmountText"
        Me.lblPaidAmountText.Size = New System.Drawing.Size(64, 20)
        Me.lblPaidAmountText.TabIndex = 0
        Me.lblPaidAmountText.Text = "$ 15.45"
        Me.lblPaidAmountText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaidAmount
        '
        Me.lblPaidAmount.Location = New System.Drawing.Point(224, 120)
        Me.lblPaidAmount.Name = "lblPaidAmount"
        Me.lblPaidAmount.Size = New System.Drawing.Size(96, 20)
        Me.lblPaidAmount.TabIndex = 0
        Me.lblPaidAmount.Text = "Paid Amount"
        Me.lblPaidAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaidDateText
        '
        Me.lblPaidDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPaidDateText.Location = New System.Drawing.Point(144, 120)
        Me.lblPaidDateText.Name = "lblPaidDateText"
        Me.lblPaidDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblPaidDateText.TabIndex = 0
        Me.lblPaidDateText.Text = "07/01/2002"
        Me.lblPaidDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaidDate
        '
        Me.lblPaidDate.Location = New System.Drawing.Point(48, 120)
        Me.lblPaidDate.Name = "lblPaidDate"
        Me.lblPaidDate.Size = New System.Drawing.Size(92, 20)
        Me.lblPaidDate.TabIndex = 0
        Me.lblPaidDate.Text = "Paid Date"
        Me.lblPaidDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastDateText
        '
        Me.lblLastDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastDateText.Location = New System.Drawing.Point(324, 96)
        Me.lblLastDateText.Name = "lblLastDateText"
        Me.lblLastDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblLastDateText.TabIndex = 0
        Me.lblLastDateText.Text = "07/16/2002"
        Me.lblLastDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastDate
        '
        Me.lblLastDate.Location = New System.Drawing.Point(224, 96)
        Me.lblLastDate.Name = "lblLastDate"
        Me.lblLastDate.Size = New System.Drawing.Size(96, 20)
        Me.lblLastDate.TabIndex = 0
        Me.lblLastDate.Text = "Last Date to Use"
        Me.lblLastDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstDateText
        '
        Me.lblFirstDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFirstDateText.Location = New System.Drawing.Point(144, 96)
        Me.lblFirstDateText.Name = "lblFirstDateText"
        Me.lblFirstDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblFirstDateText.TabIndex = 0
        Me.lblFirstDateText.Text = "06/17/2002"
        Me.lblFirstDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstDate
        '
        Me.lblFirstDate.Location = New System.Drawing.Point(48, 96)
        Me.lblFirstDate.Name = "lblFirstDate"
        Me.lblFirstDate.Size = New System.Drawing.Size(92, 20)
        Me.lblFirstDate.TabIndex = 0
        Me.lblFirstDate.Text = "First Date to Use"
        Me.lblFirstDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExpirationDateText
        '
        Me.lblExpirationDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExpirationDateText.Location = New System.Drawing.Point(486, 72)
        Me.lblExpirationDateText.Name = "lblExpirationDateText"
        Me.lblExpirationDateText.Size = New System.Drawing.Size(65, 20)
        Me.lblExpirationDateText.TabIndex = 0
        Me.lblExpirationDateText.Text = "N/A"
        Me.lblExpirationDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExpirationDate
        '
        Me.lblExpirationDate.Location = New System.Drawing.Point(400, 72)
        Me.lblExpirationDate.Name = "lblExpirationDate"
        Me.lblExpirationDate.Size = New System.Drawing.Size(83, 20)
        Me.lblExpirationDate.TabIndex = 0
        Me.lblExpirationDate.Text = "Expiration Date"
        Me.lblExpirationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParticipationDateText
        '
        Me.lblParticipationDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipationDateText.Location = New System.Drawing.Point(324, 72)
        Me.lblParticipationDateText.Name = "lblParticipationDateText"
        Me.lblParticipationDateText.Size = New System.Drawing.Size(60, 20)
        Me.lblParticipationDateText.TabIndex = 0
        Me.lblParticipationDateText.Text = "06/2002"
        Me.lblParticipationDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParticipationDate
        '
        Me.lblParticipationDate.Location = New System.Drawing.Point(224, 72)
        Me.lblParticipationDate.Name = "lblParticipationDate"
        Me.lblParticipationDate.Size = New System.Drawing.Size(96, 20)
        Me.lblParticipationDate.TabIndex = 0
        Me.lblParticipationDate.Text = "Participation Date"
        Me.lblParticipationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatusText
        '
        Me.lblStatusText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStatusText.Location = New System.Drawing.Point(144, 48)
        Me.lblStatusText.Name = "lblStatusText"
        Me.lblStatusText.Size = New System.Drawing.Size(70, 20)
        Me.lblStatusText.TabIndex = 0
        Me.lblStatusText.Text = "REDEEMED"
        Me.lblStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuedDateText
        '
        Me.lblIssuedDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIssuedDateText.Location = New System.Drawing.Point(144, 72)
        Me.lblIssuedDateText.Name = "lblIssuedDateText"
        Me.lblIssuedDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblIssuedDateText.TabIndex = 0
        Me.lblIssuedDateText.Text = "06/17/2002"
        Me.lblIssuedDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuedDate
        '
        Me.lblIssuedDate.Location = New System.Drawing.Point(60, 72)
        Me.lblIssuedDate.Name = "lblIssuedDate"
        Me.lblIssuedDate.Size = New System.Drawing.Size(80, 20)
        Me.lblIssuedDate.TabIndex = 0
        Me.lblIssuedDate.Text = "Issued Date "
        Me.lblIssuedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(60, 48)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(80, 20)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteText
        '
        Me.lblServiceSiteText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteText.Location = New System.Drawing.Point(486, 21)
        Me.lblServiceSiteText.Name = "lblServiceSiteText"
        Me.lblServiceSiteText.Size = New System.Drawing.Size(40, 20)
        Me.lblServiceSiteText.TabIndex = 0
        Me.lblServiceSiteText.Text = "02 05"
        Me.lblServiceSiteText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(451, 21)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(32, 20)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumberText
        '
        Me.lblSerialNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialNumberText.Location = New System.Drawing.Point(144, 20)
        Me.lblSerialNumberText.Name = "lblSerialNumberText"
        Me.lblSerialNumberText.Size = New System.Drawing.Size(60, 23)
        Me.lblSerialNumberText.TabIndex = 0
        Me.lblSerialNumberText.Text = "00655823"
        Me.lblSerialNumberText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFItypeText
        '
        Me.lblFItypeText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFItypeText.Location = New System.Drawing.Point(324, 20)
        Me.lblFItypeText.Name = "lblFItypeText"
        Me.lblFItypeText.Size = New System.Drawing.Size(84, 20)
        Me.lblFItypeText.TabIndex = 0
        Me.lblFItypeText.Text = "00320"
        Me.lblFItypeText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFItype
        '
        Me.lblFItype.Location = New System.Drawing.Point(268, 20)
        Me.lblFItype.Name = "lblFItype"
        Me.lblFItype.Size = New System.Drawing.Size(52, 20)
        Me.lblFItype.TabIndex = 0
        Me.lblFItype.Text = "FI Type"
        Me.lblFItype.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRejectInfo
        '
        Me.btnRejectInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRejectInfo.Location = New System.Drawing.Point(284, 424)
        Me.btnRejectInfo.Name = "btnRejectInfo"
        Me.btnRejectInfo.Size = New System.Drawing.Size(110, 23)
        Me.btnRejectInfo.TabIndex = 1
        Me.btnRejectInfo.Text = "&Reject Information..."
        '
        'grpVendorInfo
        '
        Me.grpVendorInfo.Controls.Add(Me.lblMaximumPriceText)
        Me.grpVendorInfo.Controls.Add(Me.lblMaximumPrice)
        Me.grpVendorInfo.Controls.Add(Me.lblPeerGroupText)
        Me.grpVendorInfo.Controls.Add(Me.lblPeerGroup)
        Me.grpVendorInfo.Controls.Add(Me.lblPercentOverText)
        Me.grpVendorInfo.Controls.Add(Me.lblPercentOver)
        Me.grpVendorInfo.Controls.Add(Me.lblStampNumberText)
        Me.grpVendorInfo.Controls.Add(Me.lblStampNumber)
        Me.grpVendorInfo.Controls.Add(Me.lblAvgPriceText)
        Me.grpVendorInfo.Controls.Add(Me.lblAvgPrice)
        Me.grpVendorInfo.Controls.Add(Me.lblVendorNameText)
        Me.grpVendorInfo.Controls.Add(Me.lblVendorIDText)
        Me.grpVendorInfo.Controls.Add(Me.lblVendorName)
        Me.grpVendorInfo.Controls.Add(Me.lblVendorID)
        Me.grpVendorInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpVendorInfo.Location = New System.Drawing.Point(8, 316)
        Me.grpVendorInfo.Name = "grpVendorInfo"
        Me.grpVendorInfo.Size = New System.Drawing.Size(560, 96)
        Me.grpVendorInfo.TabIndex = 0
        Me.grpVendorInfo.TabStop = False
        Me.grpVendorInfo.Text = "Vendor Information"
        '
        'lblMaximumPriceText
        '
        Me.lblMaximumPriceText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblMaximumPriceText.Location = New System.Drawing.Point(496, 68)
        Me.lblMaximumPriceText.Name = "lblMaximumPriceText"
        Me.lblMaximumPriceText.Size = New System.Drawing.Size(48, 20)
        Me.lblMaximumPriceText.TabIndex = 0
        Me.lblMaximumPriceText.Text = "$ 15.50"
        Me.lblMaximumPriceText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaximumPrice
        '
        Me.lblMaximumPrice.Location = New System.Drawing.Point(412, 68)
        Me.lblMaximumPrice.Name = "lblMaximumPrice"
        Me.lblMaximumPrice.Size = New System.Drawing.Size(84, 20)
        Me.lblMaximumPrice.TabIndex = 0
        Me.lblMaximumPrice.Tag = ""
        Me.lblMaximumPrice.Text = "Maximum Price"
        Me.lblMaximumPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeerGroupText
        '
        Me.lblPeerGroupText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroupText.Location = New System.Drawing.Point(496, 16)
        Me.lblPeerGroupText.Name = "lblPeerGroupText"
        Me.lblPeerGroupText.Size = New System.Drawing.Size(36, 20)
        Me.lblPeerGroupText.TabIndex = 0
        Me.lblPeerGroupText.Text = "02733"
        Me.lblPeerGroupText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.Location = New System.Drawing.Point(432, 16)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(64, 20)
        Me.lblPeerGroup.TabIndex = 0
        Me.lblPeerGroup.Text = "Peer Group"
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPercentOverText
        '
        Me.lblPercentOverText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPercentOverText.Location = New System.Drawing.Point(324, 68)
        Me.lblPercentOverText.Name = "lblPercentOverText"
        Me.lblPercentOverText.Size = New System.Drawing.Size(48, 20)
        Me.lblPercentOverText.TabIndex = 0
        Me.lblPercentOverText.Text = "25 %"
        Me.lblPercentOverText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentOver
        '
        Me.lblPercentOver.Location = New System.Drawing.Point(240, 68)
        Me.lblPercentOver.Name = "lblPercentOver"
        Me.lblPercentOver.Size = New System.Drawing.Size(76, 20)
        Me.lblPercentOver.TabIndex = 0
        Me.lblPercentOver.Text = "Percent Over"
        Me.lblPercentOver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(324, 16)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.Size = New System.Drawing.Size(60, 20)
        Me.lblStampNumberText.TabIndex = 0
        Me.lblStampNumberText.Text = "10285"
        Me.lblStampNumberText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStampNumber
        '
        Me.lblStampNumber.Location = New System.Drawing.Point(236, 16)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(84, 20)
        Me.lblStampNumber.TabIndex = 0
        Me.lblStampNumber.Text = "Stamp Number"
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvgPriceText
        '
        Me.lblAvgPriceText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAvgPriceText.Location = New System.Drawing.Point(136, 68)
        Me.lblAvgPriceText.Name = "lblAvgPriceText"
        Me.lblAvgPriceText.Size = New System.Drawing.Size(64, 20)
        Me.lblAvgPriceText.TabIndex = 0
        Me.lblAvgPriceText.Text = "$ 15.35"
        Me.lblAvgPriceText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAvgPrice
        '
        Me.lblAvgPrice.Location = New System.Drawing.Point(48, 68)
        Me.lblAvgPrice.Name = "lblAvgPrice"
        Me.lblAvgPrice.Size = New System.Drawing.Size(84, 20)
        Me.lblAvgPrice.TabIndex = 0
        Me.lblAvgPrice.Tag = ""
        Me.lblAvgPrice.Text = "Average Price"
        Me.lblAvgPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorNameText
        '
        Me.lblVendorNameText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorNameText.Location = New System.Drawing.Point(136, 44)
        Me.lblVendorNameText.Name = "lblVendorNameText"
        Me.lblVendorNameText.Size = New System.Drawing.Size(408, 20)
        Me.lblVendorNameText.TabIndex = 0
        Me.lblVendorNameText.Text = "NORTHSIDE MARKET"
        Me.lblVendorNameText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVendorNameText.UseMnemonic = False
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(136, 20)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.Size = New System.Drawing.Size(84, 20)
        Me.lblVendorIDText.TabIndex = 0
        Me.lblVendorIDText.Text = "050023"
        Me.lblVendorIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorName
        '
        Me.lblVendorName.Location = New System.Drawing.Point(52, 44)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(80, 20)
        Me.lblVendorName.TabIndex = 0
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(64, 20)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(68, 20)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "Vendor ID"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFoodInstrumentDetail
        '
        Me.AcceptButton = Me.btnFoodItems
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(574, 459)
        Me.Controls.Add(Me.grpVendorInfo)
        Me.Controls.Add(Me.btnRejectInfo)
        Me.Controls.Add(Me.grpFoodInformation)
        Me.Controls.Add(Me.grpParticipantInfo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFoodItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Food_Instrument_Details_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFoodInstrumentDetail"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Food Instrument Details"
        Me.grpParticipantInfo.ResumeLayout(False)
        Me.grpFoodInformation.ResumeLayout(False)
        Me.grpFoodInformation.PerformLayout()
        Me.grpVendorInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
