Partial Public Class frmReprintRebateInvoice

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReprintRebateInvoice))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtExpressMailReference = New System.Windows.Forms.TextBox
        Me.txtNumberOFNonBreastFedInfants = New System.Windows.Forms.TextBox
        Me.txtNumberOfBreastFedInfants = New System.Windows.Forms.TextBox
        Me.lblExpressMailReference = New System.Windows.Forms.Label
        Me.lblNumberOfNonBrestFedInfants = New System.Windows.Forms.Label
        Me.lblNumberOfBreastFedInfants = New System.Windows.Forms.Label
        Me.lblInvoiceNumber = New System.Windows.Forms.Label
        Me.txtInvoiceNumber = New System.Windows.Forms.TextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(344, 184)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(432, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'txtExpressMailReference
        '
        Me.txtExpressMailReference.Location = New System.Drawing.Point(208, 120)
        Me.txtExpressMailReference.Name = "txtExpressMailReference"
        Me.txtExpressMailReference.Size = New System.Drawing.Size(304, 20)
        Me.txtExpressMailReference.TabIndex = 3
        Me.txtExpressMailReference.Tag = "Express Mail Reference"
        Me.txtExpressMailReference.Text = ""
        '
        'txtNumberOFNonBreastFedInfants
        '
        Me.txtNumberOFNonBreastFedInfants.Location = New System.Drawing.Point(208, 88)
        Me.txtNumberOFNonBreastFedInfants.Name = "txtNumberOFNonBreastFedInfants"
        Me.txtNumberOFNonBreastFedInfants.TabIndex = 2
        Me.txtNumberOFNonBreastFedInfants.Tag = "Number of Non-breastfed Infants"
        Me.txtNumberOFNonBreastFedInfants.Text = ""
        '
        'txtNumberOfBreastFedInfants
        '
        Me.txtNumberOfBreastFedInfants.Location = New System.Drawing.Point(208, 56)
        Me.txtNumberOfBreastFedInfants.Name = "txtNumberOfBreastFedInfants"
        Me.txtNumberOfBreastFedInfants.TabIndex = 1
        Me.txtNumberOfBreastFedInfants.Tag = "Number of Breastfed Infants"
        Me.txtNumberOfBreastFedInfants.Text = ""
        '
        'lblExpressMailReference
        '
        Me.lblExpressMailReference.AutoSize = True
        Me.lblExpressMailReference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExpressMailReference.Location = New System.Drawing.Point(76, 120)
        Me.lblExpressMailReference.Name = "lblExpressMailReference"
        Me.lblExpressMailReference.Size = New System.Drawing.Size(124, 16)
        Me.lblExpressMailReference.TabIndex = 13
        Me.lblExpressMailReference.Text = "Express Mail Reference"
        Me.lblExpressMailReference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumberOfNonBrestFedInfants
        '
        Me.lblNumberOfNonBrestFedInfants.AutoSize = True
        Me.lblNumberOfNonBrestFedInfants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNumberOfNonBrestFedInfants.Location = New System.Drawing.Point(31, 88)
        Me.lblNumberOfNonBrestFedInfants.Name = "lblNumberOfNonBrestFedInfants"
        Me.lblNumberOfNonBrestFedInfants.Size = New System.Drawing.Size(169, 16)
        Me.lblNumberOfNonBrestFedInfants.TabIndex = 11
        Me.lblNumberOfNonBrestFedInfants.Text = "Number of Non-breastfed Infants"
        Me.lblNumberOfNonBrestFedInfants.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNumberOfBreastFedInfants
        '
        Me.lblNumberOfBreastFedInfants.AutoSize = True
        Me.lblNumberOfBreastFedInfants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNumberOfBreastFedInfants.Location = New System.Drawing.Point(55, 56)
        Me.lblNumberOfBreastFedInfants.Name = "lblNumberOfBreastFedInfants"
        Me.lblNumberOfBreastFedInfants.Size = New System.Drawing.Size(145, 16)
        Me.lblNumberOfBreastFedInfants.TabIndex = 10
        Me.lblNumberOfBreastFedInfants.Text = "Number of Breastfed Infants"
        Me.lblNumberOfBreastFedInfants.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.AutoSize = True
        Me.lblInvoiceNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(160, 24)
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(40, 16)
        Me.lblInvoiceNumber.TabIndex = 8
        Me.lblInvoiceNumber.Text = "Invoice"
        Me.lblInvoiceNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.BackColor = System.Drawing.Color.White
        Me.txtInvoiceNumber.Location = New System.Drawing.Point(208, 24)
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.ReadOnly = True
        Me.txtInvoiceNumber.TabIndex = 0
        Me.txtInvoiceNumber.TabStop = False
        Me.txtInvoiceNumber.Tag = "Invoice"
        Me.txtInvoiceNumber.Text = ""
        '
        'frmReprintRebateInvoice
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(528, 222)
        Me.Controls.Add(Me.txtInvoiceNumber)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtExpressMailReference)
        Me.Controls.Add(Me.txtNumberOFNonBreastFedInfants)
        Me.Controls.Add(Me.txtNumberOfBreastFedInfants)
        Me.Controls.Add(Me.lblExpressMailReference)
        Me.Controls.Add(Me.lblNumberOfNonBrestFedInfants)
        Me.Controls.Add(Me.lblNumberOfBreastFedInfants)
        Me.Controls.Add(Me.lblInvoiceNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Reprint_Rebate_Invoice_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReprintRebateInvoice"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.Text = "Reprint Rebate Invoice"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtExpressMailReference As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberOFNonBreastFedInfants As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberOfBreastFedInfants As System.Windows.Forms.TextBox
    Friend WithEvents lblExpressMailReference As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfNonBrestFedInfants As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfBreastFedInfants As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNumber As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
