<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditCommunicationTemplate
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditCommunicationTemplate))
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnOK = New System.Windows.Forms.Button
    Me.gbHeader = New System.Windows.Forms.GroupBox
    Me.lblFunctionNameVal = New System.Windows.Forms.Label
    Me.lblSysNameValue = New System.Windows.Forms.Label
    Me.lblProcessNameVal = New System.Windows.Forms.Label
    Me.lblFunctionName = New System.Windows.Forms.Label
    Me.lblSystemName = New System.Windows.Forms.Label
    Me.lblProcessName = New System.Windows.Forms.Label
    Me.gbMessageInfo = New System.Windows.Forms.GroupBox
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.txtSentFrom = New WIC.Windows.Common.MaskableTextBox
    Me.lblSentFrom = New System.Windows.Forms.Label
    Me.txtSentBy = New System.Windows.Forms.TextBox
    Me.lblSentBy = New System.Windows.Forms.Label
    Me.txtBody = New System.Windows.Forms.TextBox
    Me.lblBody = New System.Windows.Forms.Label
    Me.txtSubject = New System.Windows.Forms.TextBox
    Me.lblSubject = New System.Windows.Forms.Label
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    Me.gbHeader.SuspendLayout()
    Me.gbMessageInfo.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(481, 532)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 5
    Me.btnCancel.Text = "Cancel"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnOK
    '
    Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOK.Location = New System.Drawing.Point(400, 532)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 4
    Me.btnOK.Text = "OK"
    Me.btnOK.UseVisualStyleBackColor = True
    '
    'gbHeader
    '
    Me.gbHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbHeader.Controls.Add(Me.lblFunctionNameVal)
    Me.gbHeader.Controls.Add(Me.lblSysNameValue)
    Me.gbHeader.Controls.Add(Me.lblProcessNameVal)
    Me.gbHeader.Controls.Add(Me.lblFunctionName)
    Me.gbHeader.Controls.Add(Me.lblSystemName)
    Me.gbHeader.Controls.Add(Me.lblProcessName)
    Me.gbHeader.Location = New System.Drawing.Point(9, 12)
    Me.gbHeader.Name = "gbHeader"
    Me.gbHeader.Size = New System.Drawing.Size(549, 99)
    Me.gbHeader.TabIndex = 15
    Me.gbHeader.TabStop = False
    Me.gbHeader.Text = "Message Name"
    '
    'lblFunctionNameVal
    '
    Me.lblFunctionNameVal.AutoSize = True
    Me.lblFunctionNameVal.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblFunctionNameVal.Location = New System.Drawing.Point(134, 73)
    Me.lblFunctionNameVal.Name = "lblFunctionNameVal"
    Me.lblFunctionNameVal.Size = New System.Drawing.Size(0, 13)
    Me.lblFunctionNameVal.TabIndex = 7
    '
    'lblSysNameValue
    '
    Me.lblSysNameValue.AutoSize = True
    Me.lblSysNameValue.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblSysNameValue.Location = New System.Drawing.Point(134, 22)
    Me.lblSysNameValue.Name = "lblSysNameValue"
    Me.lblSysNameValue.Size = New System.Drawing.Size(0, 13)
    Me.lblSysNameValue.TabIndex = 6
    '
    'lblProcessNameVal
    '
    Me.lblProcessNameVal.AutoSize = True
    Me.lblProcessNameVal.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblProcessNameVal.Location = New System.Drawing.Point(134, 48)
    Me.lblProcessNameVal.Name = "lblProcessNameVal"
    Me.lblProcessNameVal.Size = New System.Drawing.Size(0, 13)
    Me.lblProcessNameVal.TabIndex = 5
    '
    'lblFunctionName
    '
    Me.lblFunctionName.Location = New System.Drawing.Point(9, 71)
    Me.lblFunctionName.Name = "lblFunctionName"
    Me.lblFunctionName.Size = New System.Drawing.Size(92, 15)
    Me.lblFunctionName.TabIndex = 4
    Me.lblFunctionName.Text = "Function Name"
    Me.lblFunctionName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblSystemName
    '
    Me.lblSystemName.Location = New System.Drawing.Point(9, 20)
    Me.lblSystemName.Name = "lblSystemName"
    Me.lblSystemName.Size = New System.Drawing.Size(92, 15)
    Me.lblSystemName.TabIndex = 2
    Me.lblSystemName.Text = "System Name"
    Me.lblSystemName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'lblProcessName
    '
    Me.lblProcessName.Location = New System.Drawing.Point(9, 46)
    Me.lblProcessName.Name = "lblProcessName"
    Me.lblProcessName.Size = New System.Drawing.Size(92, 15)
    Me.lblProcessName.TabIndex = 0
    Me.lblProcessName.Text = "Process Name"
    Me.lblProcessName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'gbMessageInfo
    '
    Me.gbMessageInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.gbMessageInfo.Controls.Add(Me.GroupBox1)
    Me.gbMessageInfo.Controls.Add(Me.txtBody)
    Me.gbMessageInfo.Controls.Add(Me.lblBody)
    Me.gbMessageInfo.Controls.Add(Me.txtSubject)
    Me.gbMessageInfo.Controls.Add(Me.lblSubject)
    Me.gbMessageInfo.Location = New System.Drawing.Point(9, 117)
    Me.gbMessageInfo.Name = "gbMessageInfo"
    Me.gbMessageInfo.Size = New System.Drawing.Size(549, 393)
    Me.gbMessageInfo.TabIndex = 0
    Me.gbMessageInfo.TabStop = False
    Me.gbMessageInfo.Text = "Message Content"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txtSentFrom)
    Me.GroupBox1.Controls.Add(Me.lblSentFrom)
    Me.GroupBox1.Controls.Add(Me.txtSentBy)
    Me.GroupBox1.Controls.Add(Me.lblSentBy)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 271)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(529, 114)
    Me.GroupBox1.TabIndex = 13
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Sender Information"
    '
    'txtSentFrom
    '
    Me.txtSentFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSentFrom.BackColor = System.Drawing.SystemColors.Window
    Me.txtSentFrom.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtSentFrom.Location = New System.Drawing.Point(100, 63)
    Me.txtSentFrom.MaxLength = 100
    Me.txtSentFrom.Name = "txtSentFrom"
    Me.txtSentFrom.Pattern = Nothing
    Me.txtSentFrom.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
    Me.txtSentFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtSentFrom.ScrollBars = System.Windows.Forms.ScrollBars.None
    Me.txtSentFrom.Size = New System.Drawing.Size(366, 20)
    Me.txtSentFrom.TabIndex = 14
    Me.txtSentFrom.Tag = "SenderAddress"
    Me.txtSentFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
    '
    'lblSentFrom
    '
    Me.lblSentFrom.Location = New System.Drawing.Point(9, 66)
    Me.lblSentFrom.Name = "lblSentFrom"
    Me.lblSentFrom.Size = New System.Drawing.Size(82, 17)
    Me.lblSentFrom.TabIndex = 16
    Me.lblSentFrom.Text = "E-mail"
    Me.lblSentFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtSentBy
    '
    Me.txtSentBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSentBy.Location = New System.Drawing.Point(100, 31)
    Me.txtSentBy.MaxLength = 100
    Me.txtSentBy.Name = "txtSentBy"
    Me.txtSentBy.Size = New System.Drawing.Size(366, 20)
    Me.txtSentBy.TabIndex = 13
    Me.txtSentBy.Tag = "SenderName"
    '
    'lblSentBy
    '
    Me.lblSentBy.Location = New System.Drawing.Point(6, 34)
    Me.lblSentBy.Name = "lblSentBy"
    Me.lblSentBy.Size = New System.Drawing.Size(85, 15)
    Me.lblSentBy.TabIndex = 15
    Me.lblSentBy.Text = "Name"
    Me.lblSentBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtBody
    '
    Me.txtBody.AcceptsReturn = True
    Me.txtBody.Location = New System.Drawing.Point(110, 46)
    Me.txtBody.MaxLength = 100000
    Me.txtBody.Multiline = True
    Me.txtBody.Name = "txtBody"
    Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.txtBody.Size = New System.Drawing.Size(431, 219)
    Me.txtBody.TabIndex = 1
    Me.txtBody.Tag = "Body"
    Me.txtBody.WordWrap = False
    '
    'lblBody
    '
    Me.lblBody.Location = New System.Drawing.Point(9, 48)
    Me.lblBody.Name = "lblBody"
    Me.lblBody.Size = New System.Drawing.Size(92, 15)
    Me.lblBody.TabIndex = 8
    Me.lblBody.Text = "Body"
    Me.lblBody.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtSubject
    '
    Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSubject.Location = New System.Drawing.Point(110, 19)
    Me.txtSubject.MaxLength = 250
    Me.txtSubject.Name = "txtSubject"
    Me.txtSubject.Size = New System.Drawing.Size(431, 20)
    Me.txtSubject.TabIndex = 0
    Me.txtSubject.Tag = "Subject"
    '
    'lblSubject
    '
    Me.lblSubject.Location = New System.Drawing.Point(9, 22)
    Me.lblSubject.Name = "lblSubject"
    Me.lblSubject.Size = New System.Drawing.Size(92, 15)
    Me.lblSubject.TabIndex = 6
    Me.lblSubject.Text = "Subject"
    Me.lblSubject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'frmEditCommunicationTemplate
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(568, 567)
    Me.Controls.Add(Me.gbMessageInfo)
    Me.Controls.Add(Me.gbHeader)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmEditCommunicationTemplate"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Edit Communication Template"
    Me.gbHeader.ResumeLayout(False)
    Me.gbHeader.PerformLayout()
    Me.gbMessageInfo.ResumeLayout(False)
    Me.gbMessageInfo.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents gbHeader As System.Windows.Forms.GroupBox
  Friend WithEvents lblProcessName As System.Windows.Forms.Label
  Friend WithEvents lblFunctionName As System.Windows.Forms.Label
  Friend WithEvents lblSystemName As System.Windows.Forms.Label
  Friend WithEvents gbMessageInfo As System.Windows.Forms.GroupBox
  Friend WithEvents txtSubject As System.Windows.Forms.TextBox
  Friend WithEvents lblSubject As System.Windows.Forms.Label
  Friend WithEvents lblBody As System.Windows.Forms.Label
  Friend WithEvents txtBody As System.Windows.Forms.TextBox
  Friend WithEvents lblFunctionNameVal As System.Windows.Forms.Label
  Friend WithEvents lblSysNameValue As System.Windows.Forms.Label
  Friend WithEvents lblProcessNameVal As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents txtSentFrom As WIC.Windows.Common.MaskableTextBox
  Friend WithEvents lblSentFrom As System.Windows.Forms.Label
  Friend WithEvents txtSentBy As System.Windows.Forms.TextBox
  Friend WithEvents lblSentBy As System.Windows.Forms.Label
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
