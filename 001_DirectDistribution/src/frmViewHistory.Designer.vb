Partial Class frmViewHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents grpParticipant As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblStateWicID As System.Windows.Forms.Label
    Friend WithEvents lblHouseholdID As System.Windows.Forms.Label
    Friend WithEvents lblParticipantName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboRedemptionMonth As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents hpDirectDistribution As System.Windows.Forms.HelpProvider
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cboBenefitNo As System.Windows.Forms.ComboBox
    Friend WithEvents lblBenefitNumber As System.Windows.Forms.Label
    Friend WithEvents dgRedeemedFoodItems As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpParticipant = New System.Windows.Forms.GroupBox
        Me.lblParticipantName = New System.Windows.Forms.Label
        Me.lblHouseholdID = New System.Windows.Forms.Label
        Me.lblStateWicID = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboRedemptionMonth = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgRedeemedFoodItems = New WIC.Windows.Common.EditableDataGridView
        Me.hpDirectDistribution = New System.Windows.Forms.HelpProvider
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboBenefitNo = New System.Windows.Forms.ComboBox
        Me.lblBenefitNumber = New System.Windows.Forms.Label
        Me.grpParticipant.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgRedeemedFoodItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpParticipant
        '
        Me.grpParticipant.Controls.Add(Me.lblParticipantName)
        Me.grpParticipant.Controls.Add(Me.lblHouseholdID)
        Me.grpParticipant.Controls.Add(Me.lblStateWicID)
        Me.grpParticipant.Controls.Add(Me.Label3)
        Me.grpParticipant.Controls.Add(Me.Label2)
        Me.grpParticipant.Controls.Add(Me.Label1)
        Me.grpParticipant.Location = New System.Drawing.Point(7, 12)
        Me.grpParticipant.Name = "grpParticipant"
        Me.grpParticipant.Size = New System.Drawing.Size(998, 136)
        Me.grpParticipant.TabIndex = 0
        Me.grpParticipant.TabStop = False
        Me.grpParticipant.Text = "Participant"
        '
        'lblParticipantName
        '
        Me.lblParticipantName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblParticipantName.Location = New System.Drawing.Point(144, 96)
        Me.lblParticipantName.Name = "lblParticipantName"
        Me.lblParticipantName.Size = New System.Drawing.Size(256, 16)
        Me.lblParticipantName.TabIndex = 6
        '
        'lblHouseholdID
        '
        Me.lblHouseholdID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHouseholdID.Location = New System.Drawing.Point(144, 64)
        Me.lblHouseholdID.Name = "lblHouseholdID"
        Me.lblHouseholdID.Size = New System.Drawing.Size(100, 16)
        Me.lblHouseholdID.TabIndex = 4
        '
        'lblStateWicID
        '
        Me.lblStateWicID.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWicID.Location = New System.Drawing.Point(144, 32)
        Me.lblStateWicID.Name = "lblStateWicID"
        Me.lblStateWicID.Size = New System.Drawing.Size(100, 16)
        Me.lblStateWicID.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(60, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Household ID"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "State WIC ID"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Redemption Month"
        '
        'cboRedemptionMonth
        '
        Me.cboRedemptionMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRedemptionMonth.Location = New System.Drawing.Point(111, 168)
        Me.cboRedemptionMonth.Name = "cboRedemptionMonth"
        Me.cboRedemptionMonth.Size = New System.Drawing.Size(121, 21)
        Me.cboRedemptionMonth.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgRedeemedFoodItems)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 204)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(998, 322)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Redeemed Food Items"
        '
        'dgRedeemedFoodItems
        '
        Me.dgRedeemedFoodItems.AllowUserToDeleteRows = False
        Me.dgRedeemedFoodItems.AllowUserToResizeColumns = True
        Me.dgRedeemedFoodItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRedeemedFoodItems.EditColor = System.Drawing.SystemColors.WindowText
        Me.dgRedeemedFoodItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgRedeemedFoodItems.Location = New System.Drawing.Point(6, 19)
        Me.dgRedeemedFoodItems.Name = "dgRedeemedFoodItems"
        Me.dgRedeemedFoodItems.NonEditColor = System.Drawing.Color.White
        Me.dgRedeemedFoodItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRedeemedFoodItems.Size = New System.Drawing.Size(986, 297)
        Me.dgRedeemedFoodItems.TabIndex = 10
        Me.dgRedeemedFoodItems.Tag = "RedeemedFoodItems"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(823, 533)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(930, 533)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'cboBenefitNo
        '
        Me.cboBenefitNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBenefitNo.Location = New System.Drawing.Point(446, 167)
        Me.cboBenefitNo.Name = "cboBenefitNo"
        Me.cboBenefitNo.Size = New System.Drawing.Size(121, 21)
        Me.cboBenefitNo.TabIndex = 8
        '
        'lblBenefitNumber
        '
        Me.lblBenefitNumber.Location = New System.Drawing.Point(342, 171)
        Me.lblBenefitNumber.Name = "lblBenefitNumber"
        Me.lblBenefitNumber.Size = New System.Drawing.Size(104, 16)
        Me.lblBenefitNumber.TabIndex = 8
        Me.lblBenefitNumber.Text = "Benefit Number"
        '
        'frmViewHistory
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1008, 568)
        Me.Controls.Add(Me.cboBenefitNo)
        Me.Controls.Add(Me.lblBenefitNumber)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cboRedemptionMonth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.grpParticipant)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmViewHistory"
        Me.grpParticipant.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgRedeemedFoodItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
