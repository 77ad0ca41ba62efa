<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEducationalBuy
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblScheduledDate As System.Windows.Forms.Label
    Friend WithEvents lblVendor As System.Windows.Forms.Label
    Friend WithEvents lblVendorText As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents lblVendorIDText As System.Windows.Forms.Label
    Friend WithEvents lblStaffID As System.Windows.Forms.Label
    Friend WithEvents cboStaffID As System.Windows.Forms.ComboBox
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblStampNumberText As System.Windows.Forms.Label
    Friend WithEvents lblEducationalBuylDate As System.Windows.Forms.Label
    Protected WithEvents uccBuyDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtCashier As System.Windows.Forms.TextBox
    Friend WithEvents lblCashier As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblFoodinstrumentID As System.Windows.Forms.Label
    Friend WithEvents txtFoodInstrumentID As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEducationalBuy))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblScheduledDate = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblVendor = New System.Windows.Forms.Label
        Me.lblVendorText = New System.Windows.Forms.Label
        Me.lblVendorID = New System.Windows.Forms.Label
        Me.lblVendorIDText = New System.Windows.Forms.Label
        Me.lblStaffID = New System.Windows.Forms.Label
        Me.cboStaffID = New System.Windows.Forms.ComboBox
        Me.lblStampNumber = New System.Windows.Forms.Label
        Me.lblStampNumberText = New System.Windows.Forms.Label
        Me.lblEducationalBuylDate = New System.Windows.Forms.Label
        Me.uccBuyDate = New WIC.Windows.Common.CalendarControl
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtCashier = New System.Windows.Forms.TextBox
        Me.lblCashier = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.lblFoodinstrumentID = New System.Windows.Forms.Label
        Me.txtFoodInstrumentID = New System.Windows.Forms.TextBox
        CType(Me.uccBuyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(335, 484)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(231, 484)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'lblVendor
        '
        Me.lblVendor.Location = New System.Drawing.Point(4, 110)
        Me.lblVendor.Name = "lblVendor"
        Me.lblVendor.Size = New System.Drawing.Size(110, 13)
        Me.lblVendor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVendor.TabIndex = 11
        Me.lblVendor.Text = "Vendor Name"
        '
        'lblVendorText
        '
        Me.lblVendorText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorText.Location = New System.Drawing.Point(118, 110)
        Me.lblVendorText.Name = "lblVendorText"
        Me.lblVendorText.Size = New System.Drawing.Size(110, 13)
        Me.lblVendorText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVendorText.TabIndex = 12
        Me.lblVendorText.Text = "Vendor"
        '
        'lblVendorID
        '
        Me.lblVendorID.Location = New System.Drawing.Point(4, 30)
        Me.lblVendorID.Name = "lblVendorID"
        Me.lblVendorID.Size = New System.Drawing.Size(110, 13)
        Me.lblVendorID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVendorID.TabIndex = 13
        Me.lblVendorID.Text = "Vendor ID"
        '
        'lblVendorIDText
        '
        Me.lblVendorIDText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorIDText.Location = New System.Drawing.Point(118, 30)
        Me.lblVendorIDText.Name = "lblVendorIDText"
        Me.lblVendorIDText.Size = New System.Drawing.Size(110, 13)
        Me.lblVendorIDText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVendorIDText.TabIndex = 14
        Me.lblVendorIDText.Text = "VendorID"
        '
        'lblStaffID
        '
        Me.lblStaffID.Location = New System.Drawing.Point(4, 245)
        Me.lblStaffID.Name = "lblStaffID"
        Me.lblStaffID.Size = New System.Drawing.Size(110, 13)
        Me.lblStaffID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStaffID.TabIndex = 15
        Me.lblStaffID.Text = "Monitoring Resource"
        '
        'cboStaffID
        '
        Me.cboStaffID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStaffID.DropDownWidth = 228
        Me.cboStaffID.Location = New System.Drawing.Point(118, 245)
        Me.cboStaffID.Name = "cboStaffID"
        Me.cboStaffID.Size = New System.Drawing.Size(289, 21)
        Me.cboStaffID.TabIndex = 3
        Me.cboStaffID.Tag = "StaffID"
        '
        'lblStampNumber
        '
        Me.lblStampNumber.Location = New System.Drawing.Point(4, 65)
        Me.lblStampNumber.Name = "lblStampNumber"
        Me.lblStampNumber.Size = New System.Drawing.Size(110, 13)
        Me.lblStampNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblStampNumber.TabIndex = 16
        Me.lblStampNumber.Text = "Stamp Number"
        '
        'lblStampNumberText
        '
        Me.lblStampNumberText.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStampNumberText.Location = New System.Drawing.Point(118, 65)
        Me.lblStampNumberText.Name = "lblStampNumberText"
        Me.lblStampNumberText.Size = New System.Drawing.Size(110, 13)
        Me.lblStampNumberText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStampNumberText.TabIndex = 17
        Me.lblStampNumberText.Text = "Stamp"
        '
        'lblEducationalBuylDate
        '
        Me.lblEducationalBuylDate.Location = New System.Drawing.Point(4, 149)
        Me.lblEducationalBuylDate.Name = "lblEducationalBuylDate"
        Me.lblEducationalBuylDate.Size = New System.Drawing.Size(110, 13)
        Me.lblEducationalBuylDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEducationalBuylDate.TabIndex = 19
        Me.lblEducationalBuylDate.Text = "Date"
        '
        'uccBuyDate
        '
        Me.uccBuyDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBuyDate.DateButtons.Add(DateButton1)
        Me.uccBuyDate.Location = New System.Drawing.Point(118, 149)
        Me.uccBuyDate.Name = "uccBuyDate"
        Me.uccBuyDate.NonAutoSizeHeight = 24
        Me.uccBuyDate.NullDateLabel = ""
        Me.uccBuyDate.Size = New System.Drawing.Size(130, 21)
        Me.uccBuyDate.TabIndex = 1
        Me.uccBuyDate.Tag = "BuyDate"
        Me.uccBuyDate.Format = "MM/dd/yyyy"
        Me.uccBuyDate.Value = resources.GetObject("uccBuyDate.Value")
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.Location = New System.Drawing.Point(118, 343)
        Me.txtNotes.MaxLength = 4000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(289, 117)
        Me.txtNotes.TabIndex = 5
        Me.txtNotes.Tag = "Notes"
        '
        'txtCashier
        '
        Me.txtCashier.AcceptsReturn = True
        Me.txtCashier.Location = New System.Drawing.Point(118, 291)
        Me.txtCashier.MaxLength = 50
        Me.txtCashier.Name = "txtCashier"
        Me.txtCashier.Size = New System.Drawing.Size(289, 20)
        Me.txtCashier.TabIndex = 4
        Me.txtCashier.Tag = "Cashier"
        Me.txtCashier.WordWrap = False
        '
        'lblCashier
        '
        Me.lblCashier.Location = New System.Drawing.Point(4, 291)
        Me.lblCashier.Name = "lblCashier"
        Me.lblCashier.Size = New System.Drawing.Size(110, 13)
        Me.lblCashier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCashier.TabIndex = 22
        Me.lblCashier.Text = "Cashier"
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(4, 343)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(110, 13)
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNotes.TabIndex = 29
        Me.lblNotes.Text = "Notes"
        '
        'lblFoodinstrumentID
        '
        Me.lblFoodinstrumentID.Location = New System.Drawing.Point(4, 199)
        Me.lblFoodinstrumentID.Name = "lblFoodinstrumentID"
        Me.lblFoodinstrumentID.Size = New System.Drawing.Size(110, 13)
        Me.lblFoodinstrumentID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFoodinstrumentID.TabIndex = 25
        Me.lblFoodinstrumentID.Text = "Benefit Number"
        '
        'txtFoodInstrumentID
        '
        Me.txtFoodInstrumentID.AcceptsReturn = True
        Me.txtFoodInstrumentID.Location = New System.Drawing.Point(118, 199)
        Me.txtFoodInstrumentID.MaxLength = 8
        Me.txtFoodInstrumentID.Name = "txtFoodInstrumentID"
        Me.txtFoodInstrumentID.Size = New System.Drawing.Size(130, 20)
        Me.txtFoodInstrumentID.TabIndex = 2
        Me.txtFoodInstrumentID.Tag = "FoodInstrumentID"
        Me.txtFoodInstrumentID.WordWrap = False
        '
        'frmEducationalBuy
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(444, 528)
        Me.Controls.Add(Me.lblFoodinstrumentID)
        Me.Controls.Add(Me.txtFoodInstrumentID)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblCashier)
        Me.Controls.Add(Me.txtCashier)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblEducationalBuylDate)
        Me.Controls.Add(Me.uccBuyDate)
        Me.Controls.Add(Me.lblStampNumberText)
        Me.Controls.Add(Me.lblStampNumber)
        Me.Controls.Add(Me.cboStaffID)
        Me.Controls.Add(Me.lblStaffID)
        Me.Controls.Add(Me.lblVendorIDText)
        Me.Controls.Add(Me.lblVendorID)
        Me.Controls.Add(Me.lblVendorText)
        Me.Controls.Add(Me.lblVendor)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblScheduledDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Telephone_Call_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEducationalBuy"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Educational Buy"
        CType(Me.uccBuyDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
