<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateOtherWicPrograms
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
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAddress1 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblAddress2 = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblZipCode = New System.Windows.Forms.Label
        Me.txtZipCode = New System.Windows.Forms.TextBox
        Me.lblTelephone1 = New System.Windows.Forms.Label
        Me.txtTelephone1 = New System.Windows.Forms.TextBox
        Me.lblTelephone2 = New System.Windows.Forms.Label
        Me.txtTelephone2 = New System.Windows.Forms.TextBox
        Me.lblEmailAddress = New System.Windows.Forms.Label
        Me.txtEmailAddress = New System.Windows.Forms.TextBox
        Me.lblContactName = New System.Windows.Forms.Label
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.lblSortValue = New System.Windows.Forms.Label
        Me.txtSortValue = New System.Windows.Forms.TextBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 17)
        Me.lblName.Name = "lblName"
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.MaxLength = 60
        Me.txtName.Location = New System.Drawing.Point(122, 14)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(300, 20)
        Me.txtName.TabIndex = 1
        '
        'lblAddress1
        '
        Me.lblAddress1.AutoSize = True
        Me.lblAddress1.Location = New System.Drawing.Point(12, 45)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.TabIndex = 2
        Me.lblAddress1.Text = "Address 1:"
        '
        'txtAddress1
        '
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Location = New System.Drawing.Point(122, 42)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(300, 20)
        Me.txtAddress1.TabIndex = 3
        '
        'lblAddress2
        '
        Me.lblAddress2.AutoSize = True
        Me.lblAddress2.Location = New System.Drawing.Point(12, 73)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.TabIndex = 4
        Me.lblAddress2.Text = "Address 2:"
        '
        'txtAddress2
        '
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Location = New System.Drawing.Point(122, 70)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(300, 20)
        Me.txtAddress2.TabIndex = 5
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(12, 101)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.TabIndex = 6
        Me.lblCity.Text = "City:"
        '
        'txtCity
        '
        Me.txtCity.MaxLength = 30
        Me.txtCity.Location = New System.Drawing.Point(122, 98)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(200, 20)
        Me.txtCity.TabIndex = 7
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(12, 129)
        Me.lblState.Name = "lblState"
        Me.lblState.TabIndex = 8
        Me.lblState.Text = "State:"
        '
        'txtState
        '
        Me.txtState.MaxLength = 2
        Me.txtState.Location = New System.Drawing.Point(122, 126)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 20)
        Me.txtState.TabIndex = 9
        '
        'lblZipCode
        '
        Me.lblZipCode.AutoSize = True
        Me.lblZipCode.Location = New System.Drawing.Point(12, 157)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.TabIndex = 10
        Me.lblZipCode.Text = "ZIP Code:"
        '
        'txtZipCode
        '
        Me.txtZipCode.MaxLength = 9
        Me.txtZipCode.Location = New System.Drawing.Point(122, 154)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(90, 20)
        Me.txtZipCode.TabIndex = 11
        '
        'lblTelephone1
        '
        Me.lblTelephone1.AutoSize = True
        Me.lblTelephone1.Location = New System.Drawing.Point(12, 185)
        Me.lblTelephone1.Name = "lblTelephone1"
        Me.lblTelephone1.TabIndex = 12
        Me.lblTelephone1.Text = "Telephone 1:"
        '
        'txtTelephone1
        '
        Me.txtTelephone1.MaxLength = 10
        Me.txtTelephone1.Location = New System.Drawing.Point(122, 182)
        Me.txtTelephone1.Name = "txtTelephone1"
        Me.txtTelephone1.Size = New System.Drawing.Size(110, 20)
        Me.txtTelephone1.TabIndex = 13
        '
        'lblTelephone2
        '
        Me.lblTelephone2.AutoSize = True
        Me.lblTelephone2.Location = New System.Drawing.Point(12, 213)
        Me.lblTelephone2.Name = "lblTelephone2"
        Me.lblTelephone2.TabIndex = 14
        Me.lblTelephone2.Text = "Telephone 2:"
        '
        'txtTelephone2
        '
        Me.txtTelephone2.MaxLength = 10
        Me.txtTelephone2.Location = New System.Drawing.Point(122, 210)
        Me.txtTelephone2.Name = "txtTelephone2"
        Me.txtTelephone2.Size = New System.Drawing.Size(110, 20)
        Me.txtTelephone2.TabIndex = 15
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.AutoSize = True
        Me.lblEmailAddress.Location = New System.Drawing.Point(12, 241)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.TabIndex = 16
        Me.lblEmailAddress.Text = "E-mail Address:"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.MaxLength = 100
        Me.txtEmailAddress.Location = New System.Drawing.Point(122, 238)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(300, 20)
        Me.txtEmailAddress.TabIndex = 17
        '
        'lblContactName
        '
        Me.lblContactName.AutoSize = True
        Me.lblContactName.Location = New System.Drawing.Point(12, 269)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.TabIndex = 18
        Me.lblContactName.Text = "Contact Name:"
        '
        'txtContactName
        '
        Me.txtContactName.MaxLength = 50
        Me.txtContactName.Location = New System.Drawing.Point(122, 266)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(300, 20)
        Me.txtContactName.TabIndex = 19
        '
        'lblSortValue
        '
        Me.lblSortValue.AutoSize = True
        Me.lblSortValue.Location = New System.Drawing.Point(12, 297)
        Me.lblSortValue.Name = "lblSortValue"
        Me.lblSortValue.TabIndex = 20
        Me.lblSortValue.Text = "Sort Order:"
        '
        'txtSortValue
        '
        Me.txtSortValue.MaxLength = 4
        Me.txtSortValue.Location = New System.Drawing.Point(122, 294)
        Me.txtSortValue.Name = "txtSortValue"
        Me.txtSortValue.Size = New System.Drawing.Size(60, 20)
        Me.txtSortValue.TabIndex = 21
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(122, 324)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.TabIndex = 22
        Me.chkActive.Text = "Active"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(256, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 23
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(346, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "Cancel"
        '
        'frmUpdateOtherWicPrograms
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(438, 395)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.lblTelephone1)
        Me.Controls.Add(Me.txtTelephone1)
        Me.Controls.Add(Me.lblTelephone2)
        Me.Controls.Add(Me.txtTelephone2)
        Me.Controls.Add(Me.lblEmailAddress)
        Me.Controls.Add(Me.txtEmailAddress)
        Me.Controls.Add(Me.lblContactName)
        Me.Controls.Add(Me.txtContactName)
        Me.Controls.Add(Me.lblSortValue)
        Me.Controls.Add(Me.txtSortValue)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Other_WIC_Programs_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateOtherWicPrograms"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Other WIC Program"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone1 As System.Windows.Forms.Label
    Friend WithEvents txtTelephone1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone2 As System.Windows.Forms.Label
    Friend WithEvents txtTelephone2 As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblContactName As System.Windows.Forms.Label
    Friend WithEvents txtContactName As System.Windows.Forms.TextBox
    Friend WithEvents lblSortValue As System.Windows.Forms.Label
    Friend WithEvents txtSortValue As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
