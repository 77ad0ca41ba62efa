<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFIDetail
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
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblStateWICID As System.Windows.Forms.Label
    Friend WithEvents lblNameText As System.Windows.Forms.Label
    Friend WithEvents lblStateWICIDText As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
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
    Friend WithEvents lblPaidAmountText As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmount As System.Windows.Forms.Label
    Friend WithEvents lblPaidDateText As System.Windows.Forms.Label
    Friend WithEvents lblPaidDate As System.Windows.Forms.Label
    Friend WithEvents lblLastDateText As System.Windows.Forms.Label
    Friend WithEvents lblLastDate As System.Windows.Forms.Label
    Friend WithEvents lblFirstDateText As System.Windows.Forms.Label
    Friend WithEvents lblFirstDate As System.Windows.Forms.Label
    Friend WithEvents lblWICStatusText As System.Windows.Forms.Label
    Friend WithEvents lblWICStatus As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdIDText As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdID As System.Windows.Forms.Label
    Friend WithEvents lblPriorityText As System.Windows.Forms.Label
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents grpParticipantInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnFoodItems As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpEBT As System.Windows.Forms.GroupBox
    Friend WithEvents lblLastPAN As System.Windows.Forms.Label
    Friend WithEvents lblEBTAccount As System.Windows.Forms.Label
    Friend WithEvents btnReconciliationTrans As System.Windows.Forms.Button
    Friend WithEvents btnEBTAccount As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBTFIDetail))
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
        Me.btnReconciliationTrans = New System.Windows.Forms.Button
        Me.grpEBT = New System.Windows.Forms.GroupBox
        Me.lblLastPAN = New System.Windows.Forms.Label
        Me.lblEBTAccount = New System.Windows.Forms.Label
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnEBTAccount = New System.Windows.Forms.Button
        Me.grpParticipantInfo.SuspendLayout()
        Me.grpFoodInformation.SuspendLayout()
        Me.grpEBT.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFoodItems
        '
        Me.btnFoodItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFoodItems.Location = New System.Drawing.Point(128, 364)
        Me.btnFoodItems.Name = "btnFoodItems"
        Me.btnFoodItems.Size = New System.Drawing.Size(80, 23)
        Me.btnFoodItems.TabIndex = 2
        Me.btnFoodItems.Text = "&Food Items..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(468, 364)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Location = New System.Drawing.Point(20, 20)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(80, 23)
        Me.lblSerialNumber.TabIndex = 0
        Me.lblSerialNumber.Text = "Serial Number"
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
        Me.grpParticipantInfo.Location = New System.Drawing.Point(8, 180)
        Me.grpParticipantInfo.Name = "grpParticipantInfo"
        Me.grpParticipantInfo.Size = New System.Drawing.Size(536, 96)
        Me.grpParticipantInfo.TabIndex = 0
        Me.grpParticipantInfo.TabStop = False
        Me.grpParticipantInfo.Text = "Participant Information"
        '
        'lblPriorityText
        '
        Me.lblPriorityText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPriorityText.Location = New System.Drawing.Point(312, 68)
        Me.lblPriorityText.Name = "lblPriorityText"
        Me.lblPriorityText.Size = New System.Drawing.Size(84, 20)
        Me.lblPriorityText.TabIndex = 0
        Me.lblPriorityText.Text = "3"
        Me.lblPriorityText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriority
        '
        Me.lblPriority.Location = New System.Drawing.Point(228, 68)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(76, 20)
        Me.lblPriority.TabIndex = 0
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHouseholdIDText
        '
        Me.lblHouseholdIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseholdIDText.Location = New System.Drawing.Point(312, 16)
        Me.lblHouseholdIDText.Name = "lblHouseholdIDText"
        Me.lblHouseholdIDText.Size = New System.Drawing.Size(84, 20)
        Me.lblHouseholdIDText.TabIndex = 0
        Me.lblHouseholdIDText.Text = "11297570"
        Me.lblHouseholdIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHouseholdID
        '
        Me.lblHouseholdID.Location = New System.Drawing.Point(232, 16)
        Me.lblHouseholdID.Name = "lblHouseholdID"
        Me.lblHouseholdID.Size = New System.Drawing.Size(76, 20)
        Me.lblHouseholdID.TabIndex = 0
        Me.lblHouseholdID.Text = "Household ID"
        Me.lblHouseholdID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWICStatusText
        '
        Me.lblWICStatusText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblWICStatusText.Location = New System.Drawing.Point(92, 68)
        Me.lblWICStatusText.Name = "lblWICStatusText"
        Me.lblWICStatusText.Size = New System.Drawing.Size(100, 20)
        Me.lblWICStatusText.TabIndex = 0
        Me.lblWICStatusText.Text = "Child"
        Me.lblWICStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWICStatus
        '
        Me.lblWICStatus.Location = New System.Drawing.Point(16, 68)
        Me.lblWICStatus.Name = "lblWICStatus"
        Me.lblWICStatus.Size = New System.Drawing.Size(72, 20)
        Me.lblWICStatus.TabIndex = 0
        Me.lblWICStatus.Tag = ""
        Me.lblWICStatus.Text = "WIC Status"
        Me.lblWICStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNameText
        '
        Me.lblNameText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameText.Location = New System.Drawing.Point(92, 44)
        Me.lblNameText.Name = "lblNameText"
        Me.lblNameText.Size = New System.Drawing.Size(348, 20)
        Me.lblNameText.TabIndex = 0
        Me.lblNameText.Text = "DOE, JANE Q."
        Me.lblNameText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWICIDText
        '
        Me.lblStateWICIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWICIDText.Location = New System.Drawing.Point(92, 20)
        Me.lblStateWICIDText.Name = "lblStateWICIDText"
        Me.lblStateWICIDText.Size = New System.Drawing.Size(84, 20)
        Me.lblStateWICIDText.TabIndex = 0
        Me.lblStateWICIDText.Text = "11297573"
        Me.lblStateWICIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(16, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(72, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWICID
        '
        Me.lblStateWICID.Location = New System.Drawing.Point(16, 20)
        Me.lblStateWICID.Name = "lblStateWICID"
        Me.lblStateWICID.Size = New System.Drawing.Size(72, 20)
        Me.lblStateWICID.TabIndex = 0
        Me.lblStateWICID.Text = "State WIC ID"
        Me.lblStateWICID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpFoodInformation
        '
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
        Me.grpFoodInformation.Size = New System.Drawing.Size(536, 156)
        Me.grpFoodInformation.TabIndex = 0
        Me.grpFoodInformation.TabStop = False
        Me.grpFoodInformation.Text = "Food Instrument Information"
        '
        'lblPaidAmountText
        '
        Me.lblPaidAmountText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPaidAmountText.Location = New System.Drawing.Point(312, 120)
        Me.lblPaidAmountText.Name = "lblPaidAmountText"
        Me.lblPaidAmountText.Size = New System.Drawing.Size(64, 20)
        Me.lblPaidAmountText.TabIndex = 0
        Me.lblPaidAmountText.Text = "$ 15.45"
        Me.lblPaidAmountText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaidAmount
        '
        Me.lblPaidAmount.Location = New System.Drawing.Point(208, 120)
        Me.lblPaidAmount.Name = "lblPaidAmount"
        Me.lblPaidAmount.Size = New System.Drawing.Size(100, 20)
        Me.lblPaidAmount.TabIndex = 0
        Me.lblPaidAmount.Text = "Total Paid Amount"
        Me.lblPaidAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPaidDateText
        '
        Me.lblPaidDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPaidDateText.Location = New System.Drawing.Point(100, 120)
        Me.lblPaidDateText.Name = "lblPaidDateText"
        Me.lblPaidDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblPaidDateText.TabIndex = 0
        Me.lblPaidDateText.Text = "07/01/2002"
        Me.lblPaidDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPaidDate
        '
        Me.lblPaidDate.Location = New System.Drawing.Point(4, 120)
        Me.lblPaidDate.Name = "lblPaidDate"
        Me.lblPaidDate.Size = New System.Drawing.Size(92, 20)
        Me.lblPaidDate.TabIndex = 0
        Me.lblPaidDate.Text = "Latest Paid Date"
        Me.lblPaidDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastDateText
        '
        Me.lblLastDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastDateText.Location = New System.Drawing.Point(312, 96)
        Me.lblLastDateText.Name = "lblLastDateText"
        Me.lblLastDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblLastDateText.TabIndex = 0
        Me.lblLastDateText.Text = "07/16/2002"
        Me.lblLastDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastDate
        '
        Me.lblLastDate.Location = New System.Drawing.Point(212, 96)
        Me.lblLastDate.Name = "lblLastDate"
        Me.lblLastDate.Size = New System.Drawing.Size(96, 20)
        Me.lblLastDate.TabIndex = 0
        Me.lblLastDate.Text = "Last Date to Use"
        Me.lblLastDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstDateText
        '
        Me.lblFirstDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFirstDateText.Location = New System.Drawing.Point(100, 96)
        Me.lblFirstDateText.Name = "lblFirstDateText"
        Me.lblFirstDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblFirstDateText.TabIndex = 0
        Me.lblFirstDateText.Text = "06/17/2002"
        Me.lblFirstDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstDate
        '
        Me.lblFirstDate.Location = New System.Drawing.Point(4, 96)
        Me.lblFirstDate.Name = "lblFirstDate"
        Me.lblFirstDate.Size = New System.Drawing.Size(92, 20)
        Me.lblFirstDate.TabIndex = 0
        Me.lblFirstDate.Text = "First Date to Use"
        Me.lblFirstDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExpirationDateText
        '
        Me.lblExpirationDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblExpirationDateText.Location = New System.Drawing.Point(488, 72)
        Me.lblExpirationDateText.Name = "lblExpirationDateText"
        Me.lblExpirationDateText.Size = New System.Drawing.Size(40, 20)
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
        Me.lblParticipationDateText.Location = New System.Drawing.Point(312, 72)
        Me.lblParticipationDateText.Name = "lblParticipationDateText"
        Me.lblParticipationDateText.Size = New System.Drawing.Size(60, 20)
        Me.lblParticipationDateText.TabIndex = 0
        Me.lblParticipationDateText.Text = "06/2002"
        Me.lblParticipationDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblParticipationDate
        '
        Me.lblParticipationDate.Location = New System.Drawing.Point(212, 72)
        Me.lblParticipationDate.Name = "lblParticipationDate"
        Me.lblParticipationDate.Size = New System.Drawing.Size(96, 20)
        Me.lblParticipationDate.TabIndex = 0
        Me.lblParticipationDate.Text = "Participation Date"
        Me.lblParticipationDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatusText
        '
        Me.lblStatusText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStatusText.Location = New System.Drawing.Point(100, 48)
        Me.lblStatusText.Name = "lblStatusText"
        Me.lblStatusText.Size = New System.Drawing.Size(70, 20)
        Me.lblStatusText.TabIndex = 0
        Me.lblStatusText.Text = "REDEEMED"
        Me.lblStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuedDateText
        '
        Me.lblIssuedDateText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIssuedDateText.Location = New System.Drawing.Point(100, 72)
        Me.lblIssuedDateText.Name = "lblIssuedDateText"
        Me.lblIssuedDateText.Size = New System.Drawing.Size(64, 20)
        Me.lblIssuedDateText.TabIndex = 0
        Me.lblIssuedDateText.Text = "06/17/2002"
        Me.lblIssuedDateText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIssuedDate
        '
        Me.lblIssuedDate.Location = New System.Drawing.Point(16, 72)
        Me.lblIssuedDate.Name = "lblIssuedDate"
        Me.lblIssuedDate.Size = New System.Drawing.Size(80, 20)
        Me.lblIssuedDate.TabIndex = 0
        Me.lblIssuedDate.Text = "Issued Date "
        Me.lblIssuedDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(16, 48)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(80, 20)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblServiceSiteText
        '
        Me.lblServiceSiteText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblServiceSiteText.Location = New System.Drawing.Point(488, 20)
        Me.lblServiceSiteText.Name = "lblServiceSiteText"
        Me.lblServiceSiteText.Size = New System.Drawing.Size(40, 20)
        Me.lblServiceSiteText.TabIndex = 0
        Me.lblServiceSiteText.Text = "02 05"
        Me.lblServiceSiteText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(411, 20)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(72, 20)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumberText
        '
        Me.lblSerialNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblSerialNumberText.Location = New System.Drawing.Point(100, 20)
        Me.lblSerialNumberText.Name = "lblSerialNumberText"
        Me.lblSerialNumberText.Size = New System.Drawing.Size(60, 23)
        Me.lblSerialNumberText.TabIndex = 0
        Me.lblSerialNumberText.Text = "00655823"
        Me.lblSerialNumberText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFItypeText
        '
        Me.lblFItypeText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFItypeText.Location = New System.Drawing.Point(312, 20)
        Me.lblFItypeText.Name = "lblFItypeText"
        Me.lblFItypeText.Size = New System.Drawing.Size(84, 20)
        Me.lblFItypeText.TabIndex = 0
        Me.lblFItypeText.Text = "00320"
        Me.lblFItypeText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFItype
        '
        Me.lblFItype.Location = New System.Drawing.Point(256, 20)
        Me.lblFItype.Name = "lblFItype"
        Me.lblFItype.Size = New System.Drawing.Size(52, 20)
        Me.lblFItype.TabIndex = 0
        Me.lblFItype.Text = "FI Type"
        Me.lblFItype.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnReconciliationTrans
        '
        Me.btnReconciliationTrans.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReconciliationTrans.Location = New System.Drawing.Point(216, 364)
        Me.btnReconciliationTrans.Name = "btnReconciliationTrans"
        Me.btnReconciliationTrans.Size = New System.Drawing.Size(152, 23)
        Me.btnReconciliationTrans.TabIndex = 1
        Me.btnReconciliationTrans.Text = "&Reconciliation Transactions..."
        '
        'grpEBT
        '
        Me.grpEBT.Controls.Add(Me.lblLastPAN)
        Me.grpEBT.Controls.Add(Me.lblEBTAccount)
        Me.grpEBT.Controls.Add(Me.lblVendorName)
        Me.grpEBT.Controls.Add(Me.lblVendorID)
        Me.grpEBT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEBT.Location = New System.Drawing.Point(8, 280)
        Me.grpEBT.Name = "grpEBT"
        Me.grpEBT.Size = New System.Drawing.Size(536, 76)
        Me.grpEBT.TabIndex = 0
        Me.grpEBT.TabStop = False
        Me.grpEBT.Text = "EBT"
        '
        'lblLastPAN
        '
        Me.lblLastPAN.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastPAN.Location = New System.Drawing.Point(120, 44)
        Me.lblLastPAN.Name = "lblLastPAN"
        Me.lblLastPAN.Size = New System.Drawing.Size(260, 20)
        Me.lblLastPAN.TabIndex = 0
        Me.lblLastPAN.Text = "MAIN STREET MARKET"
        Me.lblLastPAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEBTAccount
        '
        Me.lblEBTAccount.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEBTAccount.Location = New System.Drawing.Point(120, 20)
        Me.lblEBTAccount.Name = "lblEBTAccount"
        Me.lblEBTAccount.Size = New System.Drawing.Size(224, 20)
        Me.lblEBTAccount.TabIndex = 0
        Me.lblEBTAccount.Text = "050023"
        Me.lblEBTAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVendorName
        '
        Me.lblVendorName.Location = New System.Drawing.Point(38, 44)
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Size = New System.Drawing.Size(80, 20)
        Me.lblVendorName.TabIndex = 0
        Me.lblVendorName.Text = "Last PAN#"
        Me.lblVendorName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(36, 20)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(80, 20)
        Me.lblVendorID.TabIndex = 0
        Me.lblVendorID.Text = "EBT Account"
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnEBTAccount
        '
        Me.btnEBTAccount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEBTAccount.Location = New System.Drawing.Point(376, 364)
        Me.btnEBTAccount.Name = "btnEBTAccount"
        Me.btnEBTAccount.Size = New System.Drawing.Size(84, 23)
        Me.btnEBTAccount.TabIndex = 4
        Me.btnEBTAccount.Text = "&EBT Account..."
        '
        'frmEBTFIDetail
        '
        Me.AcceptButton = Me.btnFoodItems
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(550, 396)
        Me.Controls.Add(Me.btnEBTAccount)
        Me.Controls.Add(Me.grpEBT)
        Me.Controls.Add(Me.btnReconciliationTrans)
        Me.Controls.Add(Me.grpFoodInformation)
        Me.Controls.Add(Me.grpParticipantInfo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnFoodItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Food_Instrument_Details_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFIDetail"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Food Instrument Details"
        Me.grpParticipantInfo.ResumeLayout(False)
        Me.grpFoodInformation.ResumeLayout(False)
        Me.grpEBT.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
