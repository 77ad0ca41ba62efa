<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintRebateInvoice
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAccountingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfBreastFedInfants As System.Windows.Forms.Label
    Friend WithEvents lblNumberOfNonBrestFedInfants As System.Windows.Forms.Label
    Friend WithEvents lblExpressMailReference As System.Windows.Forms.Label
    Friend WithEvents txtNumberOfBreastFedInfants As System.Windows.Forms.TextBox
    Friend WithEvents txtExpressMailReference As System.Windows.Forms.TextBox
    Friend WithEvents chkAdjustment As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboAccountingPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents txtNumberOfNonBreastFedInfants As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintRebateInvoice))
        Me.lblAccountingPeriod = New System.Windows.Forms.Label
        Me.lblNumberOfBreastFedInfants = New System.Windows.Forms.Label
        Me.lblNumberOfNonBrestFedInfants = New System.Windows.Forms.Label
        Me.lblExpressMailReference = New System.Windows.Forms.Label
        Me.cboAccountingPeriod = New System.Windows.Forms.ComboBox
        Me.txtNumberOfBreastFedInfants = New System.Windows.Forms.TextBox
        Me.txtNumberOfNonBreastFedInfants = New System.Windows.Forms.TextBox
        Me.txtExpressMailReference = New System.Windows.Forms.TextBox
        Me.chkAdjustment = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblAccountingPeriod
        '
        Me.lblAccountingPeriod.AutoSize = True
        Me.lblAccountingPeriod.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountingPeriod.Location = New System.Drawing.Point(80, 16)
        Me.lblAccountingPeriod.Name = "lblAccountingPeriod"
        Me.lblAccountingPeriod.Size = New System.Drawing.Size(96, 16)
        Me.lblAccountingPeriod.TabIndex = 0
        Me.lblAccountingPeriod.Text = "Accounting Period"
        '
        'lblNumberOfBreastFedInfants
        '
        Me.lblNumberOfBreastFedInfants.AutoSize = True
        Me.lblNumberOfBreastFedInfants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNumberOfBreastFedInfants.Location = New System.Drawing.Point(37, 48)
        Me.lblNumberOfBreastFedInfants.Name = "lblNumberOfBreastFedInfants"
        Me.lblNumberOfBreastFedInfants.Size = New System.Drawing.Size(145, 16)
        Me.lblNumberOfBreastFedInfants.TabIndex = 1
        Me.lblNumberOfBreastFedInfants.Text = "Number of Breastfed Infants"
        '
        'lblNumberOfNonBrestFedInfants
        '
        Me.lblNumberOfNonBrestFedInfants.AutoSize = True
        Me.lblNumberOfNonBrestFedInfants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNumberOfNonBrestFedInfants.Location = New System.Drawing.Point(13, 80)
        Me.lblNumberOfNonBrestFedInfants.Name = "lblNumberOfNonBrestFedInfants"
        Me.lblNumberOfNonBrestFedInfants.Size = New System.Drawing.Size(169, 16)
        Me.lblNumberOfNonBrestFedInfants.TabIndex = 2
        Me.lblNumberOfNonBrestFedInfants.Text = "Number of Non-breastfed Infants"
        '
        'lblExpressMailReference
        '
        Me.lblExpressMailReference.AutoSize = True
        Me.lblExpressMailReference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblExpressMailReference.Location = New System.Drawing.Point(56, 112)
        Me.lblExpressMailReference.Name = "lblExpressMailReference"
        Me.lblExpressMailReference.Size = New System.Drawing.Size(124, 16)
        Me.lblExpressMailReference.TabIndex = 3
        Me.lblExpressMailReference.Text = "Express Mail Reference"
        '
        'cboAccountingPeriod
        '
        Me.cboAccountingPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountingPeriod.Location = New System.Drawing.Point(184, 14)
        Me.cboAccountingPeriod.Name = "cboAccountingPeriod"
        Me.cboAccountingPeriod.Size = New System.Drawing.Size(72, 21)
        Me.cboAccountingPeriod.TabIndex = 0
        Me.cboAccountingPeriod.Tag = "Accounting Period"
        '
        'txtNumberOfBreastFedInfants
        '
        Me.txtNumberOfBreastFedInfants.Location = New System.Drawing.Point(184, 48)
        Me.txtNumberOfBreastFedInfants.Name = "txtNumberOfBreastFedInfants"
        Me.txtNumberOfBreastFedInfants.TabIndex = 1
        Me.txtNumberOfBreastFedInfants.Tag = "Number of Breastfed Infants"
        Me.txtNumberOfBreastFedInfants.Text = ""
        '
        'txtNumberOfNonBreastFedInfants
        '
        Me.txtNumberOfNonBreastFedInfants.Location = New System.Drawing.Point(184, 80)
        Me.txtNumberOfNonBreastFedInfants.Name = "txtNumberOfNonBreastFedInfants"
        Me.txtNumberOfNonBreastFedInfants.TabIndex = 2
        Me.txtNumberOfNonBreastFedInfants.Tag = "Number of Non-breastfed Infants"
        Me.txtNumberOfNonBreastFedInfants.Text = ""
        '
        'txtExpressMailReference
        '
        Me.txtExpressMailReference.Location = New System.Drawing.Point(184, 112)
        Me.txtExpressMailReference.Name = "txtExpressMailReference"
        Me.txtExpressMailReference.Size = New System.Drawing.Size(304, 20)
        Me.txtExpressMailReference.TabIndex = 3
        Me.txtExpressMailReference.Tag = "Express Mail Reference"
        Me.txtExpressMailReference.Text = ""
        '
        'chkAdjustment
        '
        Me.chkAdjustment.Location = New System.Drawing.Point(-16, 144)
        Me.chkAdjustment.Name = "chkAdjustment"
        Me.chkAdjustment.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAdjustment.Size = New System.Drawing.Size(344, 24)
        Me.chkAdjustment.TabIndex = 4
        Me.chkAdjustment.Tag = "Adjusted"
        Me.chkAdjustment.Text = "Calculate Billing Adjustments and Generate an Adjusted Invoice"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(320, 176)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(408, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmPrintRebateInvoice
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(496, 206)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkAdjustment)
        Me.Controls.Add(Me.txtExpressMailReference)
        Me.Controls.Add(Me.txtNumberOfNonBreastFedInfants)
        Me.Controls.Add(Me.txtNumberOfBreastFedInfants)
        Me.Controls.Add(Me.lblExpressMailReference)
        Me.Controls.Add(Me.lblNumberOfNonBrestFedInfants)
        Me.Controls.Add(Me.lblNumberOfBreastFedInfants)
        Me.Controls.Add(Me.lblAccountingPeriod)
        Me.Controls.Add(Me.cboAccountingPeriod)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Print_Rebate_Invoice_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintRebateInvoice"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Rebate Invoice"
        Me.ResumeLayout(False)

    End Sub

End Class
