<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRedeemGroceryList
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblParticipantName As System.Windows.Forms.Label
    Friend WithEvents lblFirstUseDate As System.Windows.Forms.Label
    Friend WithEvents lblLastUseDate As System.Windows.Forms.Label
    Friend WithEvents lblStateWICID As System.Windows.Forms.Label
    Friend WithEvents lblGroceryListID As System.Windows.Forms.Label
    Friend WithEvents lblParticipantNameValue As System.Windows.Forms.Label
    Friend WithEvents lblFirstUseDateValue As System.Windows.Forms.Label
    Friend WithEvents lblLastUseDateValue As System.Windows.Forms.Label
    Friend WithEvents lblStateWICIDValue As System.Windows.Forms.Label
    Friend WithEvents lblGroceryListIDValue As System.Windows.Forms.Label
    Friend WithEvents lblTodayRedemption As System.Windows.Forms.Label
    Friend WithEvents lblPreviousRedeem As System.Windows.Forms.Label
    Friend WithEvents lblTotalRedemption As System.Windows.Forms.Label
    Friend WithEvents lblTodayRedemptionValue As System.Windows.Forms.Label
    Friend WithEvents lblPreviousRedeemValue As System.Windows.Forms.Label
    Friend WithEvents lblTotalRedemptionValue As System.Windows.Forms.Label
    Friend WithEvents btnViewDetails As System.Windows.Forms.Button
    Friend WithEvents btnPrintReceipt As System.Windows.Forms.Button
    Friend WithEvents btnDistributeFoods As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dgDistributionItems As WIC.Windows.Common.DataGrid
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblParticipantName = New System.Windows.Forms.Label
        Me.lblFirstUseDate = New System.Windows.Forms.Label
        Me.lblLastUseDate = New System.Windows.Forms.Label
        Me.lblParticipantNameValue = New System.Windows.Forms.Label
        Me.lblFirstUseDateValue = New System.Windows.Forms.Label
        Me.lblLastUseDateValue = New System.Windows.Forms.Label
        Me.lblStateWICID = New System.Windows.Forms.Label
        Me.lblGroceryListID = New System.Windows.Forms.Label
        Me.lblStateWICIDValue = New System.Windows.Forms.Label
        Me.lblGroceryListIDValue = New System.Windows.Forms.Label
        Me.lblTodayRedemption = New System.Windows.Forms.Label
        Me.lblPreviousRedeem = New System.Windows.Forms.Label
        Me.lblTotalRedemption = New System.Windows.Forms.Label
        Me.lblTodayRedemptionValue = New System.Windows.Forms.Label
        Me.lblPreviousRedeemValue = New System.Windows.Forms.Label
        Me.lblTotalRedemptionValue = New System.Windows.Forms.Label
        Me.dgDistributionItems = New WIC.Windows.Common.DataGrid
        Me.btnViewDetails = New System.Windows.Forms.Button
        Me.btnPrintReceipt = New System.Windows.Forms.Button
        Me.btnDistributeFoods = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        CType(Me.dgDistributionItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblParticipantName
        '
        Me.lblParticipantName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblParticipantName.Location = New System.Drawing.Point(216, 16)
        Me.lblParticipantName.Name = "lblParticipantName"
        Me.lblParticipantName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblParticipantName.Size = New System.Drawing.Size(100, 16)
        Me.lblParticipantName.TabIndex = 2
        Me.lblParticipantName.Text = "Participant Name"
        Me.lblParticipantName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirstUseDate
        '
        Me.lblFirstUseDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFirstUseDate.Location = New System.Drawing.Point(216, 40)
        Me.lblFirstUseDate.Name = "lblFirstUseDate"
        Me.lblFirstUseDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirstUseDate.Size = New System.Drawing.Size(100, 16)
        Me.lblFirstUseDate.TabIndex = 3
        Me.lblFirstUseDate.Text = "First Date to Use"
        Me.lblFirstUseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastUseDate
        '
        Me.lblLastUseDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastUseDate.Location = New System.Drawing.Point(216, 64)
        Me.lblLastUseDate.Name = "lblLastUseDate"
        Me.lblLastUseDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLastUseDate.Size = New System.Drawing.Size(100, 16)
        Me.lblLastUseDate.TabIndex = 4
        Me.lblLastUseDate.Text = "Last Date to Use"
        Me.lblLastUseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParticipantNameValue
        '
        Me.lblParticipantNameValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblParticipantNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipantNameValue.Location = New System.Drawing.Point(320, 16)
        Me.lblParticipantNameValue.Name = "lblParticipantNameValue"
        Me.lblParticipantNameValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblParticipantNameValue.Size = New System.Drawing.Size(224, 16)
        Me.lblParticipantNameValue.TabIndex = 7
        Me.lblParticipantNameValue.Text = "Test Name"
        Me.lblParticipantNameValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirstUseDateValue
        '
        Me.lblFirstUseDateValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFirstUseDateValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFirstUseDateValue.Location = New System.Drawing.Point(320, 40)
        Me.lblFirstUseDateValue.Name = "lblFirstUseDateValue"
        Me.lblFirstUseDateValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirstUseDateValue.Size = New System.Drawing.Size(100, 16)
        Me.lblFirstUseDateValue.TabIndex = 8
        Me.lblFirstUseDateValue.Text = "02/01/2006"
        Me.lblFirstUseDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastUseDateValue
        '
        Me.lblLastUseDateValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastUseDateValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastUseDateValue.Location = New System.Drawing.Point(320, 64)
        Me.lblLastUseDateValue.Name = "lblLastUseDateValue"
        Me.lblLastUseDateValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLastUseDateValue.Size = New System.Drawing.Size(100, 16)
        Me.lblLastUseDateValue.TabIndex = 9
        Me.lblLastUseDateValue.Text = "02/28/2006"
        Me.lblLastUseDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStateWICID
        '
        Me.lblStateWICID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStateWICID.Location = New System.Drawing.Point(40, 16)
        Me.lblStateWICID.Name = "lblStateWICID"
        Me.lblStateWICID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStateWICID.Size = New System.Drawing.Size(88, 16)
        Me.lblStateWICID.TabIndex = 10
        Me.lblStateWICID.Text = "State WIC ID"
        Me.lblStateWICID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGroceryListID
        '
        Me.lblGroceryListID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGroceryListID.Location = New System.Drawing.Point(16, 40)
        Me.lblGroceryListID.Name = "lblGroceryListID"
        Me.lblGroceryListID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroceryListID.Size = New System.Drawing.Size(112, 16)
        Me.lblGroceryListID.TabIndex = 11
        Me.lblGroceryListID.Text = "Food Package List ID"
        Me.lblGroceryListID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStateWICIDValue
        '
        Me.lblStateWICIDValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStateWICIDValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStateWICIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWICIDValue.Location = New System.Drawing.Point(136, 16)
        Me.lblStateWICIDValue.Name = "lblStateWICIDValue"
        Me.lblStateWICIDValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStateWICIDValue.Size = New System.Drawing.Size(56, 16)
        Me.lblStateWICIDValue.TabIndex = 12
        Me.lblStateWICIDValue.Text = "00000001"
        Me.lblStateWICIDValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGroceryListIDValue
        '
        Me.lblGroceryListIDValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGroceryListIDValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblGroceryListIDValue.Location = New System.Drawing.Point(136, 40)
        Me.lblGroceryListIDValue.Name = "lblGroceryListIDValue"
        Me.lblGroceryListIDValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroceryListIDValue.Size = New System.Drawing.Size(56, 16)
        Me.lblGroceryListIDValue.TabIndex = 13
        Me.lblGroceryListIDValue.Text = "00000001"
        Me.lblGroceryListIDValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTodayRedemption
        '
        Me.lblTodayRedemption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTodayRedemption.Location = New System.Drawing.Point(48, 304)
        Me.lblTodayRedemption.Name = "lblTodayRedemption"
        Me.lblTodayRedemption.Size = New System.Drawing.Size(112, 16)
        Me.lblTodayRedemption.TabIndex = 15
        Me.lblTodayRedemption.Text = "Today's Redemption"
        Me.lblTodayRedemption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPreviousRedeem
        '
        Me.lblPreviousRedeem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPreviousRedeem.Location = New System.Drawing.Point(40, 328)
        Me.lblPreviousRedeem.Name = "lblPreviousRedeem"
        Me.lblPreviousRedeem.Size = New System.Drawing.Size(120, 16)
        Me.lblPreviousRedeem.TabIndex = 16
        Me.lblPreviousRedeem.Text = "Previously Redeemed"
        Me.lblPreviousRedeem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalRedemption
        '
        Me.lblTotalRedemption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalRedemption.Location = New System.Drawing.Point(32, 352)
        Me.lblTotalRedemption.Name = "lblTotalRedemption"
        Me.lblTotalRedemption.Size = New System.Drawing.Size(128, 16)
        Me.lblTotalRedemption.TabIndex = 17
        Me.lblTotalRedemption.Text = "Total Redemption Value"
        Me.lblTotalRedemption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTodayRedemptionValue
        '
        Me.lblTodayRedemptionValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTodayRedemptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTodayRedemptionValue.Location = New System.Drawing.Point(168, 304)
        Me.lblTodayRedemptionValue.Name = "lblTodayRedemptionValue"
        Me.lblTodayRedemptionValue.Size = New System.Drawing.Size(56, 16)
        Me.lblTodayRedemptionValue.TabIndex = 18
        Me.lblTodayRedemptionValue.Text = "$25.00"
        '
        'lblPreviousRedeemValue
        '
        Me.lblPreviousRedeemValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPreviousRedeemValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPreviousRedeemValue.Location = New System.Drawing.Point(168, 328)
        Me.lblPreviousRedeemValue.Name = "lblPreviousRedeemValue"
        Me.lblPreviousRedeemValue.Size = New System.Drawing.Size(56, 16)
        Me.lblPreviousRedeemValue.TabIndex = 19
        Me.lblPreviousRedeemValue.Text = "$19.00"
        '
        'lblTotalRedemptionValue
        '
        Me.lblTotalRedemptionValue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTotalRedemptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalRedemptionValue.Location = New System.Drawing.Point(168, 352)
        Me.lblTotalRedemptionValue.Name = "lblTotalRedemptionValue"
        Me.lblTotalRedemptionValue.Size = New System.Drawing.Size(56, 16)
        Me.lblTotalRedemptionValue.TabIndex = 20
        Me.lblTotalRedemptionValue.Text = "$44.00"
        '
        'dgDistributionItems
        '
        Me.dgDistributionItems.AlternatingBackColor = System.Drawing.SystemColors.ActiveCaption
        Me.dgDistributionItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgDistributionItems.CaptionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgDistributionItems.CaptionVisible = False
        Me.dgDistributionItems.CausesValidation = False
        Me.dgDistributionItems.DataMember = ""
        Me.dgDistributionItems.GridLineColor = System.Drawing.SystemColors.Window
        Me.dgDistributionItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDistributionItems.Location = New System.Drawing.Point(16, 96)
        Me.dgDistributionItems.Mode = WIC.Windows.Common.SelectionMode.LIST
        Me.dgDistributionItems.Name = "dgDistributionItems"
        Me.dgDistributionItems.ReadOnly = True
        Me.dgDistributionItems.Size = New System.Drawing.Size(536, 192)
        Me.dgDistributionItems.TabIndex = 2
        '
        'btnViewDetails
        '
        Me.btnViewDetails.Enabled = False
        Me.btnViewDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewDetails.Location = New System.Drawing.Point(32, 384)
        Me.btnViewDetails.Name = "btnViewDetails"
        Me.btnViewDetails.Size = New System.Drawing.Size(88, 23)
        Me.btnViewDetails.TabIndex = 3
        Me.btnViewDetails.Text = "&View Details"
        '
        'btnPrintReceipt
        '
        Me.btnPrintReceipt.Enabled = False
        Me.btnPrintReceipt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintReceipt.Location = New System.Drawing.Point(152, 384)
        Me.btnPrintReceipt.Name = "btnPrintReceipt"
        Me.btnPrintReceipt.Size = New System.Drawing.Size(88, 23)
        Me.btnPrintReceipt.TabIndex = 4
        Me.btnPrintReceipt.Text = "&Print Receipt"
        '
        'btnDistributeFoods
        '
        Me.btnDistributeFoods.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDistributeFoods.Location = New System.Drawing.Point(328, 384)
        Me.btnDistributeFoods.Name = "btnDistributeFoods"
        Me.btnDistributeFoods.Size = New System.Drawing.Size(104, 23)
        Me.btnDistributeFoods.TabIndex = 5
        Me.btnDistributeFoods.Text = "&Distribute Foods"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(448, 384)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmRedeemGroceryList
        '
        Me.AcceptButton = Me.btnDistributeFoods
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(570, 440)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDistributeFoods)
        Me.Controls.Add(Me.btnPrintReceipt)
        Me.Controls.Add(Me.btnViewDetails)
        Me.Controls.Add(Me.lblTotalRedemptionValue)
        Me.Controls.Add(Me.lblPreviousRedeemValue)
        Me.Controls.Add(Me.lblTodayRedemptionValue)
        Me.Controls.Add(Me.lblGroceryListIDValue)
        Me.Controls.Add(Me.lblStateWICIDValue)
        Me.Controls.Add(Me.lblGroceryListID)
        Me.Controls.Add(Me.lblStateWICID)
        Me.Controls.Add(Me.lblLastUseDateValue)
        Me.Controls.Add(Me.lblFirstUseDateValue)
        Me.Controls.Add(Me.lblParticipantNameValue)
        Me.Controls.Add(Me.lblLastUseDate)
        Me.Controls.Add(Me.lblFirstUseDate)
        Me.Controls.Add(Me.lblParticipantName)
        Me.Controls.Add(Me.lblTodayRedemption)
        Me.Controls.Add(Me.lblPreviousRedeem)
        Me.Controls.Add(Me.lblTotalRedemption)
        Me.Controls.Add(Me.dgDistributionItems)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.hpDirectDistribution.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRedeemGroceryList"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hpDirectDistribution.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Redeem Grocery List"
        CType(Me.dgDistributionItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
