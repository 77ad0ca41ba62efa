<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCertificationDetails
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblStaffName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.picSignature = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblStateWICIDVal = New System.Windows.Forms.Label
        Me.lblStateWicID = New System.Windows.Forms.Label
        Me.picPartcipantProxy = New System.Windows.Forms.PictureBox
        Me.lblParticipantProxySignature = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPartcipantProxy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(2, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Staff Member Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStaffName
        '
        Me.lblStaffName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStaffName.Location = New System.Drawing.Point(131, 124)
        Me.lblStaffName.Name = "lblStaffName"
        Me.lblStaffName.Size = New System.Drawing.Size(200, 23)
        Me.lblStaffName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "WIC Category"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStatus.Location = New System.Drawing.Point(131, 89)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(117, 23)
        Me.lblStatus.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(30, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Effective Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStartDate
        '
        Me.lblStartDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStartDate.Location = New System.Drawing.Point(131, 53)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(78, 23)
        Me.lblStartDate.TabIndex = 5
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(592, 199)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(334, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 19)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Staff Member Signature"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picSignature
        '
        Me.picSignature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSignature.Location = New System.Drawing.Point(484, 124)
        Me.picSignature.Name = "picSignature"
        Me.picSignature.Size = New System.Drawing.Size(183, 53)
        Me.picSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSignature.TabIndex = 8
        Me.picSignature.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(213, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 23)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "End Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEndDate
        '
        Me.lblEndDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEndDate.Location = New System.Drawing.Point(280, 53)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(195, 26)
        Me.lblEndDate.TabIndex = 10
        '
        'lblStateWICIDVal
        '
        Me.lblStateWICIDVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStateWICIDVal.Location = New System.Drawing.Point(131, 14)
        Me.lblStateWICIDVal.Name = "lblStateWICIDVal"
        Me.lblStateWICIDVal.Size = New System.Drawing.Size(147, 23)
        Me.lblStateWICIDVal.TabIndex = 12
        '
        'lblStateWicID
        '
        Me.lblStateWicID.Location = New System.Drawing.Point(2, 14)
        Me.lblStateWicID.Name = "lblStateWicID"
        Me.lblStateWicID.Size = New System.Drawing.Size(113, 23)
        Me.lblStateWicID.TabIndex = 11
        Me.lblStateWicID.Text = "State WIC ID"
        Me.lblStateWicID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picPartcipantProxy
        '
        Me.picPartcipantProxy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPartcipantProxy.Location = New System.Drawing.Point(484, 12)
        Me.picPartcipantProxy.Name = "picPartcipantProxy"
        Me.picPartcipantProxy.Size = New System.Drawing.Size(183, 53)
        Me.picPartcipantProxy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPartcipantProxy.TabIndex = 14
        Me.picPartcipantProxy.TabStop = False
        '
        'lblParticipantProxySignature
        '
        Me.lblParticipantProxySignature.Location = New System.Drawing.Point(308, 14)
        Me.lblParticipantProxySignature.Name = "lblParticipantProxySignature"
        Me.lblParticipantProxySignature.Size = New System.Drawing.Size(170, 19)
        Me.lblParticipantProxySignature.TabIndex = 13
        Me.lblParticipantProxySignature.Text = "Participant/Proxy Signature"
        Me.lblParticipantProxySignature.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmCertificationDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(679, 234)
        Me.Controls.Add(Me.picPartcipantProxy)
        Me.Controls.Add(Me.lblParticipantProxySignature)
        Me.Controls.Add(Me.lblStateWICIDVal)
        Me.Controls.Add(Me.lblStateWicID)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picSignature)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblStaffName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Certification_Details_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCertificationDetails"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Certification Details"
        CType(Me.picSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPartcipantProxy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblStaffName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblStateWICIDVal As System.Windows.Forms.Label
    Friend WithEvents lblStateWicID As System.Windows.Forms.Label
    Friend WithEvents picPartcipantProxy As System.Windows.Forms.PictureBox
    Friend WithEvents lblParticipantProxySignature As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
