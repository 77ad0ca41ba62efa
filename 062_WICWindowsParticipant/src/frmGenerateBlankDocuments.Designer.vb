<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateBlankDocuments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNumOfCopies As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents nudNumberOfCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents umeNumberOfCopies As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblDocumentTypeDescription As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerateBlankDocuments))
        Me.lblDocumentTypeDescription = New System.Windows.Forms.Label
        Me.lblNumOfCopies = New System.Windows.Forms.Label
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.umeNumberOfCopies = New WIC.Windows.Common.UltraMaskedEditControl
        Me.nudNumberOfCopies = New System.Windows.Forms.NumericUpDown
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudNumberOfCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDocumentTypeDescription
        '
        Me.lblDocumentTypeDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocumentTypeDescription.Location = New System.Drawing.Point(8, 16)
        Me.lblDocumentTypeDescription.Name = "lblDocumentTypeDescription"
        Me.lblDocumentTypeDescription.Size = New System.Drawing.Size(256, 16)
        Me.lblDocumentTypeDescription.TabIndex = 0
        Me.lblDocumentTypeDescription.Text = "Multi-purpose Affidavit Form"
        '
        'lblNumOfCopies
        '
        Me.lblNumOfCopies.Location = New System.Drawing.Point(8, 48)
        Me.lblNumOfCopies.Name = "lblNumOfCopies"
        Me.lblNumOfCopies.Size = New System.Drawing.Size(100, 16)
        Me.lblNumOfCopies.TabIndex = 1
        Me.lblNumOfCopies.Text = "Number of Copies"
        Me.lblNumOfCopies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(8, 72)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(100, 16)
        Me.lblLanguage.TabIndex = 2
        Me.lblLanguage.Text = "Language"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.Location = New System.Drawing.Point(112, 72)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(168, 21)
        Me.cboLanguage.TabIndex = 5
        Me.cboLanguage.Tag = "Language"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(120, 112)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(208, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'umeNumberOfCopies
        '
        Me.umeNumberOfCopies.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeNumberOfCopies.InputMask = "99"
        Me.umeNumberOfCopies.Location = New System.Drawing.Point(112, 44)
        Me.umeNumberOfCopies.Name = "umeNumberOfCopies"
        Me.umeNumberOfCopies.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeNumberOfCopies.Size = New System.Drawing.Size(36, 20)
        Me.umeNumberOfCopies.TabIndex = 3
        Me.umeNumberOfCopies.Tag = "NumberOfCopies"
        '
        'nudNumberOfCopies
        '
        Me.nudNumberOfCopies.Location = New System.Drawing.Point(148, 44)
        Me.nudNumberOfCopies.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudNumberOfCopies.Name = "nudNumberOfCopies"
        Me.nudNumberOfCopies.Size = New System.Drawing.Size(20, 20)
        Me.nudNumberOfCopies.TabIndex = 4
        Me.nudNumberOfCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmGenerateBlankDocuments
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(290, 149)
        Me.Controls.Add(Me.umeNumberOfCopies)
        Me.Controls.Add(Me.nudNumberOfCopies)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboLanguage)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.lblNumOfCopies)
        Me.Controls.Add(Me.lblDocumentTypeDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateBlankDocuments"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.nudNumberOfCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
