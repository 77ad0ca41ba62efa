<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateEducationTopic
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
        Me.components = New System.ComponentModel.Container
        Me.lblTopicCode = New System.Windows.Forms.Label
        Me.txtTopicCode = New System.Windows.Forms.TextBox
        Me.lblContactMethod = New System.Windows.Forms.Label
        Me.cboContactMethod = New System.Windows.Forms.ComboBox
        Me.lblContactType = New System.Windows.Forms.Label
        Me.cboContactType = New System.Windows.Forms.ComboBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblWicCategory = New System.Windows.Forms.Label
        Me.cboWicCategory = New System.Windows.Forms.ComboBox
        Me.chkInitiallySelected = New System.Windows.Forms.CheckBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblTopicCode
        '
        Me.lblTopicCode.AutoSize = True
        Me.lblTopicCode.Location = New System.Drawing.Point(12, 17)
        Me.lblTopicCode.Name = "lblTopicCode"
        Me.lblTopicCode.TabIndex = 0
        Me.lblTopicCode.Text = "Topic CD:"
        '
        'txtTopicCode
        '
        Me.txtTopicCode.MaxLength = 9
        Me.txtTopicCode.Location = New System.Drawing.Point(122, 14)
        Me.txtTopicCode.Name = "txtTopicCode"
        Me.txtTopicCode.Size = New System.Drawing.Size(80, 20)
        Me.txtTopicCode.TabIndex = 1
        '
        'lblContactMethod
        '
        Me.lblContactMethod.AutoSize = True
        Me.lblContactMethod.Location = New System.Drawing.Point(12, 45)
        Me.lblContactMethod.Name = "lblContactMethod"
        Me.lblContactMethod.TabIndex = 2
        Me.lblContactMethod.Text = "Contact Method:"
        '
        'cboContactMethod
        '
        Me.cboContactMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContactMethod.Location = New System.Drawing.Point(122, 42)
        Me.cboContactMethod.Name = "cboContactMethod"
        Me.cboContactMethod.Size = New System.Drawing.Size(260, 21)
        Me.cboContactMethod.TabIndex = 3
        '
        'lblContactType
        '
        Me.lblContactType.AutoSize = True
        Me.lblContactType.Location = New System.Drawing.Point(12, 73)
        Me.lblContactType.Name = "lblContactType"
        Me.lblContactType.TabIndex = 4
        Me.lblContactType.Text = "Contact Type:"
        '
        'cboContactType
        '
        Me.cboContactType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContactType.Location = New System.Drawing.Point(122, 70)
        Me.cboContactType.Name = "cboContactType"
        Me.cboContactType.Size = New System.Drawing.Size(260, 21)
        Me.cboContactType.TabIndex = 5
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 101)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Location = New System.Drawing.Point(122, 98)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(320, 20)
        Me.txtDescription.TabIndex = 7
        '
        'lblWicCategory
        '
        Me.lblWicCategory.AutoSize = True
        Me.lblWicCategory.Location = New System.Drawing.Point(12, 129)
        Me.lblWicCategory.Name = "lblWicCategory"
        Me.lblWicCategory.TabIndex = 8
        Me.lblWicCategory.Text = "WIC Category:"
        '
        'cboWicCategory
        '
        Me.cboWicCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicCategory.Location = New System.Drawing.Point(122, 126)
        Me.cboWicCategory.Name = "cboWicCategory"
        Me.cboWicCategory.Size = New System.Drawing.Size(200, 21)
        Me.cboWicCategory.TabIndex = 9
        '
        'chkInitiallySelected
        '
        Me.chkInitiallySelected.AutoSize = True
        Me.chkInitiallySelected.Location = New System.Drawing.Point(122, 156)
        Me.chkInitiallySelected.Name = "chkInitiallySelected"
        Me.chkInitiallySelected.TabIndex = 10
        Me.chkInitiallySelected.Text = "Initially Selected"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(122, 184)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.TabIndex = 11
        Me.chkActive.Text = "Active"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(276, 220)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(366, 220)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'frmUpdateEducationTopic
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(458, 255)
        Me.Controls.Add(Me.lblTopicCode)
        Me.Controls.Add(Me.txtTopicCode)
        Me.Controls.Add(Me.lblContactMethod)
        Me.Controls.Add(Me.cboContactMethod)
        Me.Controls.Add(Me.lblContactType)
        Me.Controls.Add(Me.cboContactType)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblWicCategory)
        Me.Controls.Add(Me.cboWicCategory)
        Me.Controls.Add(Me.chkInitiallySelected)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Education_Topics_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateEducationTopic"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Education Topic"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTopicCode As System.Windows.Forms.Label
    Friend WithEvents txtTopicCode As System.Windows.Forms.TextBox
    Friend WithEvents lblContactMethod As System.Windows.Forms.Label
    Friend WithEvents cboContactMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblContactType As System.Windows.Forms.Label
    Friend WithEvents cboContactType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblWicCategory As System.Windows.Forms.Label
    Friend WithEvents cboWicCategory As System.Windows.Forms.ComboBox
    Friend WithEvents chkInitiallySelected As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
