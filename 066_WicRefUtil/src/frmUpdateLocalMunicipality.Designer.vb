Partial Class frmUpdateLocalMunicipality
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Component Designer generated code"

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblHealthCountyID As System.Windows.Forms.Label
    Friend WithEvents lblLocalMunicipalityID As System.Windows.Forms.Label
    Friend WithEvents lblLegalMunicipalityID As System.Windows.Forms.Label
    Friend WithEvents cboHealthCountyID As System.Windows.Forms.ComboBox
    Friend WithEvents umeLegalMunicipalityId As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeLocalMunicipalityId As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblLocalMunicipalityID = New System.Windows.Forms.Label
        Me.lblHealthCountyID = New System.Windows.Forms.Label
        Me.cboHealthCountyID = New System.Windows.Forms.ComboBox
        Me.lblLegalMunicipalityID = New System.Windows.Forms.Label
        Me.umeLegalMunicipalityId = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeLocalMunicipalityId = New WIC.Windows.Common.UltraMaskedEditControl
        Me.txtName = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(272, 124)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(56, 92)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(192, 124)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'lblLocalMunicipalityID
        '
        Me.lblLocalMunicipalityID.Location = New System.Drawing.Point(12, 16)
        Me.lblLocalMunicipalityID.Name = "lblLocalMunicipalityID"
        Me.lblLocalMunicipalityID.Size = New System.Drawing.Size(112, 20)
        Me.lblLocalMunicipalityID.TabIndex = 0
        Me.lblLocalMunicipalityID.Text = "Local Municipality ID"
        Me.lblLocalMunicipalityID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHealthCountyID
        '
        Me.lblHealthCountyID.Enabled = False
        Me.lblHealthCountyID.Location = New System.Drawing.Point(24, 64)
        Me.lblHealthCountyID.Name = "lblHealthCountyID"
        Me.lblHealthCountyID.Size = New System.Drawing.Size(100, 20)
        Me.lblHealthCountyID.TabIndex = 0
        Me.lblHealthCountyID.Text = "Health County ID"
        Me.lblHealthCountyID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboHealthCountyID
        '
        Me.cboHealthCountyID.Enabled = False
        Me.cboHealthCountyID.Location = New System.Drawing.Point(128, 64)
        Me.cboHealthCountyID.Name = "cboHealthCountyID"
        Me.cboHealthCountyID.Size = New System.Drawing.Size(220, 21)
        Me.cboHealthCountyID.TabIndex = 2
        '
        'lblLegalMunicipalityID
        '
        Me.lblLegalMunicipalityID.Enabled = False
        Me.lblLegalMunicipalityID.Location = New System.Drawing.Point(12, 40)
        Me.lblLegalMunicipalityID.Name = "lblLegalMunicipalityID"
        Me.lblLegalMunicipalityID.Size = New System.Drawing.Size(112, 20)
        Me.lblLegalMunicipalityID.TabIndex = 0
        Me.lblLegalMunicipalityID.Text = "Legal Municipality ID"
        Me.lblLegalMunicipalityID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeLegalMunicipalityId
        '
        Me.umeLegalMunicipalityId.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeLegalMunicipalityId.InputMask = "9999"
        Me.umeLegalMunicipalityId.Location = New System.Drawing.Point(128, 40)
        Me.umeLegalMunicipalityId.Name = "umeLegalMunicipalityId"
        Me.umeLegalMunicipalityId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLegalMunicipalityId.Size = New System.Drawing.Size(36, 20)
        Me.umeLegalMunicipalityId.TabIndex = 1
        Me.umeLegalMunicipalityId.Tag = "LegalMunicipalityId"
        '
        'umeLocalMunicipalityId
        '
        Me.umeLocalMunicipalityId.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Number
        Me.umeLocalMunicipalityId.InputMask = "9999"
        Me.umeLocalMunicipalityId.Location = New System.Drawing.Point(128, 16)
        Me.umeLocalMunicipalityId.Name = "umeLocalMunicipalityId"
        Me.umeLocalMunicipalityId.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeLocalMunicipalityId.Size = New System.Drawing.Size(36, 20)
        Me.umeLocalMunicipalityId.TabIndex = 0
        Me.umeLocalMunicipalityId.Tag = "LocalMunicipalityId"
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Location = New System.Drawing.Point(128, 92)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(216, 20)
        Me.txtName.TabIndex = 3
        Me.txtName.Tag = "Name"
        Me.txtName.Text = ""
        '
        'frmUpdateLocalMunicipality
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(354, 156)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.umeLocalMunicipalityId)
        Me.Controls.Add(Me.umeLegalMunicipalityId)
        Me.Controls.Add(Me.lblLegalMunicipalityID)
        Me.Controls.Add(Me.cboHealthCountyID)
        Me.Controls.Add(Me.lblHealthCountyID)
        Me.Controls.Add(Me.lblLocalMunicipalityID)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Local_Municipality_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateLocalMunicipality"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
