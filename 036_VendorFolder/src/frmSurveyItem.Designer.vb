<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSurveyItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents chkIncludeinAverage As System.Windows.Forms.CheckBox
    Friend WithEvents umePrice As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescriptionValue = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkIncludeinAverage = New System.Windows.Forms.CheckBox()
        Me.umePrice = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'lblDescriptionValue
        '
        Me.lblDescriptionValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblDescriptionValue.Location = New System.Drawing.Point(76, 12)
        Me.lblDescriptionValue.Name = "lblDescriptionValue"
        Me.lblDescriptionValue.Size = New System.Drawing.Size(368, 23)
        Me.lblDescriptionValue.TabIndex = 7
        Me.lblDescriptionValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(8, 12)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(64, 23)
        Me.lblDescription.TabIndex = 6
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrice
        '
        Me.lblPrice.Location = New System.Drawing.Point(36, 36)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(36, 23)
        Me.lblPrice.TabIndex = 8
        Me.lblPrice.Tag = "Pricelabel"
        Me.lblPrice.Text = "Price"
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(368, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(288, 96)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'chkIncludeinAverage
        '
        Me.chkIncludeinAverage.Location = New System.Drawing.Point(76, 64)
        Me.chkIncludeinAverage.Name = "chkIncludeinAverage"
        Me.chkIncludeinAverage.Size = New System.Drawing.Size(148, 24)
        Me.chkIncludeinAverage.TabIndex = 2
        Me.chkIncludeinAverage.Text = "Include in Average"
        '
        'umePrice
        '
        Me.umePrice.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Currency
        Me.umePrice.InputMask = "$nn.nn"
        Me.umePrice.Location = New System.Drawing.Point(76, 40)
        Me.umePrice.Name = "umePrice"
        Me.umePrice.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umePrice.Size = New System.Drawing.Size(64, 20)
        Me.umePrice.TabIndex = 1
        Me.umePrice.Tag = "Price"
        '
        'frmSurveyItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(456, 125)
        Me.Controls.Add(Me.umePrice)
        Me.Controls.Add(Me.chkIncludeinAverage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.lblDescriptionValue)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Edit_Vendor_Price_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSurveyItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Vendor Price"
        Me.ResumeLayout(False)

    End Sub

End Class
