<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFoodAdjWiz_ReturnRedeemedItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlEntry = New System.Windows.Forms.Panel
        Me.gbItemInfo = New System.Windows.Forms.GroupBox
        Me.lblItemName = New System.Windows.Forms.Label
        Me.nudOpened = New System.Windows.Forms.NumericUpDown
        Me.lblQtyOpened = New System.Windows.Forms.Label
        Me.nudReturned = New System.Windows.Forms.NumericUpDown
        Me.lblQtyReturned = New System.Windows.Forms.Label
        Me.lblQtyHolder = New System.Windows.Forms.Label
        Me.lblQtyRedeemed = New System.Windows.Forms.Label
        Me.lblNameHolder = New System.Windows.Forms.Label
        Me.lblStaticMsg = New System.Windows.Forms.Label
        Me.pnlNav = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNextFinish = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlEntry.SuspendLayout()
        Me.gbItemInfo.SuspendLayout()
        CType(Me.nudOpened, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNav.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlEntry
        '
        Me.pnlEntry.Controls.Add(Me.gbItemInfo)
        Me.pnlEntry.Controls.Add(Me.lblStaticMsg)
        Me.pnlEntry.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEntry.Location = New System.Drawing.Point(0, 0)
        Me.pnlEntry.Name = "pnlEntry"
        Me.pnlEntry.Size = New System.Drawing.Size(419, 142)
        Me.pnlEntry.TabIndex = 0
        '
        'gbItemInfo
        '
        Me.gbItemInfo.Controls.Add(Me.lblItemName)
        Me.gbItemInfo.Controls.Add(Me.nudOpened)
        Me.gbItemInfo.Controls.Add(Me.lblQtyOpened)
        Me.gbItemInfo.Controls.Add(Me.nudReturned)
        Me.gbItemInfo.Controls.Add(Me.lblQtyReturned)
        Me.gbItemInfo.Controls.Add(Me.lblQtyHolder)
        Me.gbItemInfo.Controls.Add(Me.lblQtyRedeemed)
        Me.gbItemInfo.Controls.Add(Me.lblNameHolder)
        Me.gbItemInfo.Location = New System.Drawing.Point(12, 39)
        Me.gbItemInfo.Name = "gbItemInfo"
        Me.gbItemInfo.Size = New System.Drawing.Size(395, 97)
        Me.gbItemInfo.TabIndex = 8
        Me.gbItemInfo.TabStop = False
        Me.gbItemInfo.Text = "Redeemed Item"
        '
        'lblItemName
        '
        Me.lblItemName.AutoSize = True
        Me.lblItemName.Location = New System.Drawing.Point(16, 16)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(35, 13)
        Me.lblItemName.TabIndex = 0
        Me.lblItemName.Text = "Name"
        '
        'nudOpened
        '
        Me.nudOpened.Location = New System.Drawing.Point(284, 72)
        Me.nudOpened.Name = "nudOpened"
        Me.nudOpened.Size = New System.Drawing.Size(41, 20)
        Me.nudOpened.TabIndex = 7
        '
        'lblQtyOpened
        '
        Me.lblQtyOpened.AutoSize = True
        Me.lblQtyOpened.Location = New System.Drawing.Point(215, 75)
        Me.lblQtyOpened.Name = "lblQtyOpened"
        Me.lblQtyOpened.Size = New System.Drawing.Size(70, 13)
        Me.lblQtyOpened.TabIndex = 1
        Me.lblQtyOpened.Text = "Qty. Opened:"
        '
        'nudReturned
        '
        Me.nudReturned.Location = New System.Drawing.Point(150, 72)
        Me.nudReturned.Name = "nudReturned"
        Me.nudReturned.Size = New System.Drawing.Size(41, 20)
        Me.nudReturned.TabIndex = 6
        '
        'lblQtyReturned
        '
        Me.lblQtyReturned.AutoSize = True
        Me.lblQtyReturned.Location = New System.Drawing.Point(75, 75)
        Me.lblQtyReturned.Name = "lblQtyReturned"
        Me.lblQtyReturned.Size = New System.Drawing.Size(76, 13)
        Me.lblQtyReturned.TabIndex = 2
        Me.lblQtyReturned.Text = "Qty. Returned:"
        '
        'lblQtyHolder
        '
        Me.lblQtyHolder.AutoSize = True
        Me.lblQtyHolder.Location = New System.Drawing.Point(333, 34)
        Me.lblQtyHolder.Name = "lblQtyHolder"
        Me.lblQtyHolder.Size = New System.Drawing.Size(27, 13)
        Me.lblQtyHolder.TabIndex = 5
        Me.lblQtyHolder.Text = "[##]"
        '
        'lblQtyRedeemed
        '
        Me.lblQtyRedeemed.AutoSize = True
        Me.lblQtyRedeemed.Location = New System.Drawing.Point(308, 16)
        Me.lblQtyRedeemed.Name = "lblQtyRedeemed"
        Me.lblQtyRedeemed.Size = New System.Drawing.Size(81, 13)
        Me.lblQtyRedeemed.TabIndex = 3
        Me.lblQtyRedeemed.Text = "Qty. Redeemed"
        '
        'lblNameHolder
        '
        Me.lblNameHolder.Location = New System.Drawing.Point(16, 34)
        Me.lblNameHolder.Name = "lblNameHolder"
        Me.lblNameHolder.Size = New System.Drawing.Size(283, 35)
        Me.lblNameHolder.TabIndex = 4
        Me.lblNameHolder.Text = "[Item Name]"
        '
        'lblStaticMsg
        '
        Me.lblStaticMsg.Location = New System.Drawing.Point(3, 0)
        Me.lblStaticMsg.Name = "lblStaticMsg"
        Me.lblStaticMsg.Padding = New System.Windows.Forms.Padding(1, 5, 1, 0)
        Me.lblStaticMsg.Size = New System.Drawing.Size(413, 36)
        Me.lblStaticMsg.TabIndex = 1
        Me.lblStaticMsg.Text = "Some items from this issuance were redeemed in the Clinic. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please enter the re" & _
            "turned/opened item quantities below:"
        Me.lblStaticMsg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlNav
        '
        Me.pnlNav.Controls.Add(Me.btnCancel)
        Me.pnlNav.Controls.Add(Me.btnBack)
        Me.pnlNav.Controls.Add(Me.btnNextFinish)
        Me.pnlNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNav.Location = New System.Drawing.Point(0, 142)
        Me.pnlNav.Name = "pnlNav"
        Me.pnlNav.Size = New System.Drawing.Size(419, 34)
        Me.pnlNav.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(332, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(170, 5)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "< &Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnNextFinish
        '
        Me.btnNextFinish.Location = New System.Drawing.Point(251, 5)
        Me.btnNextFinish.Name = "btnNextFinish"
        Me.btnNextFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnNextFinish.TabIndex = 0
        Me.btnNextFinish.Text = "&Next >"
        Me.btnNextFinish.UseVisualStyleBackColor = True
        '
        'frmEBTFoodAdjWiz_ReturnRedeemedItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 176)
        Me.Controls.Add(Me.pnlNav)
        Me.Controls.Add(Me.pnlEntry)
        Me.MinimumSize = New System.Drawing.Size(435, 214)
        Me.Name = "frmEBTFoodAdjWiz_ReturnRedeemedItems"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Food Adjustment Wizard - Return Redeemed Items"
        Me.pnlEntry.ResumeLayout(False)
        Me.gbItemInfo.ResumeLayout(False)
        Me.gbItemInfo.PerformLayout()
        CType(Me.nudOpened, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudReturned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNav.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlEntry As System.Windows.Forms.Panel
    Friend WithEvents lblStaticMsg As System.Windows.Forms.Label
    Friend WithEvents lblQtyRedeemed As System.Windows.Forms.Label
    Friend WithEvents lblQtyReturned As System.Windows.Forms.Label
    Friend WithEvents lblQtyOpened As System.Windows.Forms.Label
    Friend WithEvents lblItemName As System.Windows.Forms.Label
    Friend WithEvents lblQtyHolder As System.Windows.Forms.Label
    Friend WithEvents lblNameHolder As System.Windows.Forms.Label
    Friend WithEvents pnlNav As System.Windows.Forms.Panel
    Friend WithEvents nudOpened As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudReturned As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNextFinish As System.Windows.Forms.Button
    Friend WithEvents gbItemInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
