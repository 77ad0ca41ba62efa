<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckDetails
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

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblCheckNumber As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblIssueDate As System.Windows.Forms.Label
    Friend WithEvents lblStatusVal As System.Windows.Forms.Label
    Friend WithEvents lblCheckNumberVal As System.Windows.Forms.Label
    Friend WithEvents lblFDTU As System.Windows.Forms.Label
    Friend WithEvents lblVoidedDate As System.Windows.Forms.Label
    Friend WithEvents lblPaidDate As System.Windows.Forms.Label
    Friend WithEvents lblStolenDate As System.Windows.Forms.Label
    Friend WithEvents lblStolenDateVal As System.Windows.Forms.Label
    Friend WithEvents lblVoidedDateVal As System.Windows.Forms.Label
    Friend WithEvents lblPaidDateVal As System.Windows.Forms.Label
    Friend WithEvents lblFDTUVal As System.Windows.Forms.Label
    Friend WithEvents lblIssueDateVal As System.Windows.Forms.Label
    Friend WithEvents lblVoidReasonVal As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmountVal As System.Windows.Forms.Label
    Friend WithEvents lblLDTUVal As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDateVal As System.Windows.Forms.Label
    Friend WithEvents lblVoidReason As System.Windows.Forms.Label
    Friend WithEvents lblPaidAmount As System.Windows.Forms.Label
    Friend WithEvents lblLDTU As System.Windows.Forms.Label
    Friend WithEvents lblParticipationDate As System.Windows.Forms.Label
    Friend WithEvents lblSignature As System.Windows.Forms.Label
    Friend WithEvents chkMailed As System.Windows.Forms.CheckBox
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents lblLostStolenStaffID As System.Windows.Forms.Label
    Friend WithEvents lblStaffName As System.Windows.Forms.Label
    Friend WithEvents btnDisplayImage As System.Windows.Forms.Button
    Friend WithEvents lblPrintedFDTU As System.Windows.Forms.Label
    Friend WithEvents lblPrintedFDTUVal As System.Windows.Forms.Label
    Friend WithEvents lblssuedStaffID As System.Windows.Forms.Label
    Friend WithEvents lblVoidedStaffMember As System.Windows.Forms.Label
    Friend WithEvents lblVoidedStaffIDVal As System.Windows.Forms.Label
    Friend WithEvents lblLostStolenStaffIDVal As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnDisplayFoodList As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblCheckNumber = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblFDTU = New System.Windows.Forms.Label
        Me.lblIssueDate = New System.Windows.Forms.Label
        Me.lblVoidedDate = New System.Windows.Forms.Label
        Me.lblPaidDate = New System.Windows.Forms.Label
        Me.lblStolenDate = New System.Windows.Forms.Label
        Me.lblStolenDateVal = New System.Windows.Forms.Label
        Me.lblVoidedDateVal = New System.Windows.Forms.Label
        Me.lblPaidDateVal = New System.Windows.Forms.Label
        Me.lblFDTUVal = New System.Windows.Forms.Label
        Me.lblIssueDateVal = New System.Windows.Forms.Label
        Me.lblStatusVal = New System.Windows.Forms.Label
        Me.lblCheckNumberVal = New System.Windows.Forms.Label
        Me.lblVoidReasonVal = New System.Windows.Forms.Label
        Me.lblPaidAmountVal = New System.Windows.Forms.Label
        Me.lblLDTUVal = New System.Windows.Forms.Label
        Me.lblParticipationDateVal = New System.Windows.Forms.Label
        Me.lblVoidReason = New System.Windows.Forms.Label
        Me.lblPaidAmount = New System.Windows.Forms.Label
        Me.lblLDTU = New System.Windows.Forms.Label
        Me.lblParticipationDate = New System.Windows.Forms.Label
        Me.lblSignature = New System.Windows.Forms.Label
        Me.chkMailed = New System.Windows.Forms.CheckBox
        Me.picSignature = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLostStolenStaffID = New System.Windows.Forms.Label
        Me.lblStaffName = New System.Windows.Forms.Label
        Me.btnDisplayImage = New System.Windows.Forms.Button
        Me.lblPrintedFDTU = New System.Windows.Forms.Label
        Me.lblPrintedFDTUVal = New System.Windows.Forms.Label
        Me.lblssuedStaffID = New System.Windows.Forms.Label
        Me.lblVoidedStaffMember = New System.Windows.Forms.Label
        Me.lblVoidedStaffIDVal = New System.Windows.Forms.Label
        Me.lblLostStolenStaffIDVal = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnDisplayFoodList = New System.Windows.Forms.Button
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(497, 379)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        '
        'lblCheckNumber
        '
        Me.lblCheckNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCheckNumber.Location = New System.Drawing.Point(80, 20)
        Me.lblCheckNumber.Name = "lblCheckNumber"
        Me.lblCheckNumber.Size = New System.Drawing.Size(100, 20)
        Me.lblCheckNumber.TabIndex = 1
        Me.lblCheckNumber.Text = "Benefit Number"
        Me.lblCheckNumber.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(80, 50)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(100, 20)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFDTU
        '
        Me.lblFDTU.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFDTU.Location = New System.Drawing.Point(80, 110)
        Me.lblFDTU.Name = "lblFDTU"
        Me.lblFDTU.Size = New System.Drawing.Size(100, 20)
        Me.lblFDTU.TabIndex = 6
        Me.lblFDTU.Text = "First Date To Use"
        Me.lblFDTU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIssueDate
        '
        Me.lblIssueDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblIssueDate.Location = New System.Drawing.Point(80, 80)
        Me.lblIssueDate.Name = "lblIssueDate"
        Me.lblIssueDate.Size = New System.Drawing.Size(100, 20)
        Me.lblIssueDate.TabIndex = 5
        Me.lblIssueDate.Text = "Issued Date"
        Me.lblIssueDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVoidedDate
        '
        Me.lblVoidedDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVoidedDate.Location = New System.Drawing.Point(80, 230)
        Me.lblVoidedDate.Name = "lblVoidedDate"
        Me.lblVoidedDate.Size = New System.Drawing.Size(100, 20)
        Me.lblVoidedDate.TabIndex = 8
        Me.lblVoidedDate.Text = "Voided Date"
        Me.lblVoidedDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPaidDate
        '
        Me.lblPaidDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPaidDate.Location = New System.Drawing.Point(80, 200)
        Me.lblPaidDate.Name = "lblPaidDate"
        Me.lblPaidDate.Size = New System.Drawing.Size(100, 20)
        Me.lblPaidDate.TabIndex = 7
        Me.lblPaidDate.Text = "Paid Date"
        Me.lblPaidDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStolenDate
        '
        Me.lblStolenDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStolenDate.Location = New System.Drawing.Point(52, 290)
        Me.lblStolenDate.Name = "lblStolenDate"
        Me.lblStolenDate.Size = New System.Drawing.Size(128, 20)
        Me.lblStolenDate.TabIndex = 9
        Me.lblStolenDate.Text = "Reported Lost/Stolen Date"
        Me.lblStolenDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStolenDateVal
        '
        Me.lblStolenDateVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStolenDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStolenDateVal.Location = New System.Drawing.Point(186, 290)
        Me.lblStolenDateVal.Name = "lblStolenDateVal"
        Me.lblStolenDateVal.Size = New System.Drawing.Size(76, 20)
        Me.lblStolenDateVal.TabIndex = 16
        '
        'lblVoidedDateVal
        '
        Me.lblVoidedDateVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVoidedDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVoidedDateVal.Location = New System.Drawing.Point(186, 232)
        Me.lblVoidedDateVal.Name = "lblVoidedDateVal"
        Me.lblVoidedDateVal.Size = New System.Drawing.Size(76, 20)
        Me.lblVoidedDateVal.TabIndex = 15
        '
        'lblPaidDateVal
        '
        Me.lblPaidDateVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPaidDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPaidDateVal.Location = New System.Drawing.Point(186, 200)
        Me.lblPaidDateVal.Name = "lblPaidDateVal"
        Me.lblPaidDateVal.Size = New System.Drawing.Size(76, 20)
        Me.lblPaidDateVal.TabIndex = 14
        '
        'lblFDTUVal
        '
        Me.lblFDTUVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFDTUVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblFDTUVal.Location = New System.Drawing.Point(186, 110)
        Me.lblFDTUVal.Name = "lblFDTUVal"
        Me.lblFDTUVal.Size = New System.Drawing.Size(76, 20)
        Me.lblFDTUVal.TabIndex = 13
        '
        'lblIssueDateVal
        '
        Me.lblIssueDateVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblIssueDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblIssueDateVal.Location = New System.Drawing.Point(186, 80)
        Me.lblIssueDateVal.Name = "lblIssueDateVal"
        Me.lblIssueDateVal.Size = New System.Drawing.Size(76, 20)
        Me.lblIssueDateVal.TabIndex = 12
        '
        'lblStatusVal
        '
        Me.lblStatusVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatusVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStatusVal.Location = New System.Drawing.Point(186, 50)
        Me.lblStatusVal.Name = "lblStatusVal"
        Me.lblStatusVal.Size = New System.Drawing.Size(76, 20)
        Me.lblStatusVal.TabIndex = 11
        '
        'lblCheckNumberVal
        '
        Me.lblCheckNumberVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCheckNumberVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCheckNumberVal.Location = New System.Drawing.Point(186, 20)
        Me.lblCheckNumberVal.Name = "lblCheckNumberVal"
        Me.lblCheckNumberVal.Size = New System.Drawing.Size(76, 20)
        Me.lblCheckNumberVal.TabIndex = 10
        '
        'lblVoidReasonVal
        '
        Me.lblVoidReasonVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVoidReasonVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVoidReasonVal.Location = New System.Drawing.Point(396, 230)
        Me.lblVoidReasonVal.Name = "lblVoidReasonVal"
        Me.lblVoidReasonVal.Size = New System.Drawing.Size(188, 58)
        Me.lblVoidReasonVal.TabIndex = 28
        '
        'lblPaidAmountVal
        '
        Me.lblPaidAmountVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPaidAmountVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPaidAmountVal.Location = New System.Drawing.Point(396, 200)
        Me.lblPaidAmountVal.Name = "lblPaidAmountVal"
        Me.lblPaidAmountVal.Size = New System.Drawing.Size(100, 20)
        Me.lblPaidAmountVal.TabIndex = 27
        '
        'lblLDTUVal
        '
        Me.lblLDTUVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLDTUVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLDTUVal.Location = New System.Drawing.Point(420, 110)
        Me.lblLDTUVal.Name = "lblLDTUVal"
        Me.lblLDTUVal.Size = New System.Drawing.Size(100, 20)
        Me.lblLDTUVal.TabIndex = 26
        '
        'lblParticipationDateVal
        '
        Me.lblParticipationDateVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblParticipationDateVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipationDateVal.Location = New System.Drawing.Point(420, 80)
        Me.lblParticipationDateVal.Name = "lblParticipationDateVal"
        Me.lblParticipationDateVal.Size = New System.Drawing.Size(100, 20)
        Me.lblParticipationDateVal.TabIndex = 25
        '
        'lblVoidReason
        '
        Me.lblVoidReason.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVoidReason.Location = New System.Drawing.Point(320, 230)
        Me.lblVoidReason.Name = "lblVoidReason"
        Me.lblVoidReason.Size = New System.Drawing.Size(68, 20)
        Me.lblVoidReason.TabIndex = 21
        Me.lblVoidReason.Text = "Void Reason"
        Me.lblVoidReason.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPaidAmount
        '
        Me.lblPaidAmount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPaidAmount.Location = New System.Drawing.Point(328, 200)
        Me.lblPaidAmount.Name = "lblPaidAmount"
        Me.lblPaidAmount.Size = New System.Drawing.Size(60, 20)
        Me.lblPaidAmount.TabIndex = 20
        Me.lblPaidAmount.Text = "Paid Amount"
        Me.lblPaidAmount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLDTU
        '
        Me.lblLDTU.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLDTU.Location = New System.Drawing.Point(328, 110)
        Me.lblLDTU.Name = "lblLDTU"
        Me.lblLDTU.Size = New System.Drawing.Size(84, 20)
        Me.lblLDTU.TabIndex = 19
        Me.lblLDTU.Text = "Last Date to Use"
        Me.lblLDTU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblParticipationDate
        '
        Me.lblParticipationDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblParticipationDate.Location = New System.Drawing.Point(328, 80)
        Me.lblParticipationDate.Name = "lblParticipationDate"
        Me.lblParticipationDate.Size = New System.Drawing.Size(84, 20)
        Me.lblParticipationDate.TabIndex = 18
        Me.lblParticipationDate.Text = "Participation Date"
        Me.lblParticipationDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSignature
        '
        Me.lblSignature.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSignature.Location = New System.Drawing.Point(372, 24)
        Me.lblSignature.Name = "lblSignature"
        Me.lblSignature.Size = New System.Drawing.Size(56, 20)
        Me.lblSignature.TabIndex = 17
        Me.lblSignature.Text = "Signature"
        Me.lblSignature.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkMailed
        '
        Me.chkMailed.Location = New System.Drawing.Point(475, 346)
        Me.chkMailed.Name = "chkMailed"
        Me.chkMailed.Size = New System.Drawing.Size(13, 20)
        Me.chkMailed.TabIndex = 29
        Me.chkMailed.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picSignature
        '
        Me.picSignature.Location = New System.Drawing.Point(436, 20)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(147, 51)
        Me.picSignature.TabIndex = 30
        Me.picSignature.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(494, 347)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Benefit Mailed"
        '
        'lblLostStolenStaffID
        '
        Me.lblLostStolenStaffID.Location = New System.Drawing.Point(12, 323)
        Me.lblLostStolenStaffID.Name = "lblLostStolenStaffID"
        Me.lblLostStolenStaffID.Size = New System.Drawing.Size(185, 20)
        Me.lblLostStolenStaffID.TabIndex = 32
        Me.lblLostStolenStaffID.Text = "Report Lost/Stolen by Staff Name"
        '
        'lblStaffName
        '
        Me.lblStaffName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStaffName.Location = New System.Drawing.Point(186, 170)
        Me.lblStaffName.Name = "lblStaffName"
        Me.lblStaffName.Size = New System.Drawing.Size(290, 20)
        Me.lblStaffName.TabIndex = 33
        '
        'btnDisplayImage
        '
        Me.btnDisplayImage.Location = New System.Drawing.Point(110, 379)
        Me.btnDisplayImage.Name = "btnDisplayImage"
        Me.btnDisplayImage.Size = New System.Drawing.Size(87, 23)
        Me.btnDisplayImage.TabIndex = 34
        Me.btnDisplayImage.Text = "Display Image"
        '
        'lblPrintedFDTU
        '
        Me.lblPrintedFDTU.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPrintedFDTU.Location = New System.Drawing.Point(55, 140)
        Me.lblPrintedFDTU.Name = "lblPrintedFDTU"
        Me.lblPrintedFDTU.Size = New System.Drawing.Size(125, 20)
        Me.lblPrintedFDTU.TabIndex = 35
        Me.lblPrintedFDTU.Text = "Printed First Date To Use"
        Me.lblPrintedFDTU.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPrintedFDTUVal
        '
        Me.lblPrintedFDTUVal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPrintedFDTUVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPrintedFDTUVal.Location = New System.Drawing.Point(186, 140)
        Me.lblPrintedFDTUVal.Name = "lblPrintedFDTUVal"
        Me.lblPrintedFDTUVal.Size = New System.Drawing.Size(76, 20)
        Me.lblPrintedFDTUVal.TabIndex = 36
        '
        'lblssuedStaffID
        '
        Me.lblssuedStaffID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblssuedStaffID.Location = New System.Drawing.Point(55, 170)
        Me.lblssuedStaffID.Name = "lblssuedStaffID"
        Me.lblssuedStaffID.Size = New System.Drawing.Size(125, 20)
        Me.lblssuedStaffID.TabIndex = 37
        Me.lblssuedStaffID.Text = "Issued by Staff Name"
        Me.lblssuedStaffID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVoidedStaffMember
        '
        Me.lblVoidedStaffMember.Location = New System.Drawing.Point(60, 260)
        Me.lblVoidedStaffMember.Name = "lblVoidedStaffMember"
        Me.lblVoidedStaffMember.Size = New System.Drawing.Size(120, 20)
        Me.lblVoidedStaffMember.TabIndex = 38
        Me.lblVoidedStaffMember.Text = "Voided by Staff Name"
        Me.lblVoidedStaffMember.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVoidedStaffIDVal
        '
        Me.lblVoidedStaffIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVoidedStaffIDVal.Location = New System.Drawing.Point(186, 260)
        Me.lblVoidedStaffIDVal.Name = "lblVoidedStaffIDVal"
        Me.lblVoidedStaffIDVal.Size = New System.Drawing.Size(290, 20)
        Me.lblVoidedStaffIDVal.TabIndex = 39
        '
        'lblLostStolenStaffIDVal
        '
        Me.lblLostStolenStaffIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLostStolenStaffIDVal.Location = New System.Drawing.Point(186, 323)
        Me.lblLostStolenStaffIDVal.Name = "lblLostStolenStaffIDVal"
        Me.lblLostStolenStaffIDVal.Size = New System.Drawing.Size(290, 20)
        Me.lblLostStolenStaffIDVal.TabIndex = 40
        '
        'btnDisplayFoodList
        '
        Me.btnDisplayFoodList.Location = New System.Drawing.Point(3, 379)
        Me.btnDisplayFoodList.Name = "btnDisplayFoodList"
        Me.btnDisplayFoodList.Size = New System.Drawing.Size(101, 23)
        Me.btnDisplayFoodList.TabIndex = 41
        Me.btnDisplayFoodList.Text = "Display &Food List"
        '
        'frmCheckDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(594, 414)
        Me.Controls.Add(Me.btnDisplayFoodList)
        Me.Controls.Add(Me.lblLostStolenStaffIDVal)
        Me.Controls.Add(Me.lblVoidedStaffIDVal)
        Me.Controls.Add(Me.lblVoidedStaffMember)
        Me.Controls.Add(Me.lblssuedStaffID)
        Me.Controls.Add(Me.lblPrintedFDTUVal)
        Me.Controls.Add(Me.lblPrintedFDTU)
        Me.Controls.Add(Me.btnDisplayImage)
        Me.Controls.Add(Me.lblStaffName)
        Me.Controls.Add(Me.lblLostStolenStaffID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picSignature)
        Me.Controls.Add(Me.chkMailed)
        Me.Controls.Add(Me.lblVoidReasonVal)
        Me.Controls.Add(Me.lblPaidAmountVal)
        Me.Controls.Add(Me.lblLDTUVal)
        Me.Controls.Add(Me.lblParticipationDateVal)
        Me.Controls.Add(Me.lblVoidReason)
        Me.Controls.Add(Me.lblPaidAmount)
        Me.Controls.Add(Me.lblLDTU)
        Me.Controls.Add(Me.lblParticipationDate)
        Me.Controls.Add(Me.lblSignature)
        Me.Controls.Add(Me.lblStolenDateVal)
        Me.Controls.Add(Me.lblVoidedDateVal)
        Me.Controls.Add(Me.lblPaidDateVal)
        Me.Controls.Add(Me.lblFDTUVal)
        Me.Controls.Add(Me.lblIssueDateVal)
        Me.Controls.Add(Me.lblStatusVal)
        Me.Controls.Add(Me.lblCheckNumberVal)
        Me.Controls.Add(Me.lblStolenDate)
        Me.Controls.Add(Me.lblVoidedDate)
        Me.Controls.Add(Me.lblPaidDate)
        Me.Controls.Add(Me.lblFDTU)
        Me.Controls.Add(Me.lblIssueDate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblCheckNumber)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Benefits_Details_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckDetails"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Benefit Details"
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
