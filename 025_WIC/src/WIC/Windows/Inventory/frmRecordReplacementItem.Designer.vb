Imports WIC.Windows.Common

Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecordReplacementItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblDateReceived As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents uccDateReceived As CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtQuantity = New System.Windows.Forms.TextBox
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.lblDateReceived = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblNotes = New System.Windows.Forms.Label
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.uccDateReceived = New CalendarControl
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(320, 256)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(413, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(136, 80)
        Me.txtQuantity.MaxLength = 5
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(40, 20)
        Me.txtQuantity.TabIndex = 5
        Me.txtQuantity.Tag = "txtQuantity"
        Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(136, 112)
        Me.txtSerialNumber.MaxLength = 20
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(128, 20)
        Me.txtSerialNumber.TabIndex = 7
        Me.txtSerialNumber.Tag = "txtSerialNumber"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(24, 168)
        Me.txtNotes.MaxLength = 400
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(464, 72)
        Me.txtNotes.TabIndex = 9
        Me.txtNotes.Tag = "txtNotes"
        '
        'lblDateReceived
        '
        Me.lblDateReceived.Location = New System.Drawing.Point(24, 16)
        Me.lblDateReceived.Name = "lblDateReceived"
        Me.lblDateReceived.Size = New System.Drawing.Size(100, 16)
        Me.lblDateReceived.TabIndex = 0
        Me.lblDateReceived.Text = "Date Received"
        Me.lblDateReceived.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(24, 48)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(100, 16)
        Me.lblProduct.TabIndex = 2
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblQuantity
        '
        Me.lblQuantity.Location = New System.Drawing.Point(24, 80)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(100, 16)
        Me.lblQuantity.TabIndex = 4
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.Location = New System.Drawing.Point(24, 112)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(100, 16)
        Me.lblSerialNumber.TabIndex = 6
        Me.lblSerialNumber.Text = "Serial Number"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(24, 144)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(100, 16)
        Me.lblNotes.TabIndex = 8
        Me.lblNotes.Text = "Notes"
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.ItemHeight = 14
        Me.cboProduct.Location = New System.Drawing.Point(136, 48)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(344, 21)
        Me.cboProduct.TabIndex = 3
        Me.cboProduct.Tag = "cboProduct"
        '
        'uccDateReceived
        '
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
        Me.uccDateReceived.Appearance = Appearance1
        Me.uccDateReceived.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateReceived.DateButtons.Add(DateButton1)
        Me.uccDateReceived.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uccDateReceived.Location = New System.Drawing.Point(136, 16)
        Me.uccDateReceived.MonthScrollChange = 1
        Me.uccDateReceived.Name = "uccDateReceived"
        Me.uccDateReceived.NonAutoSizeHeight = 21
        Me.uccDateReceived.Size = New System.Drawing.Size(104, 21)
        Me.uccDateReceived.TabIndex = 1
        Me.uccDateReceived.YearScrollChange = 1
        '
        'frmRecordReplacementItem
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(498, 288)
        Me.Controls.Add(Me.uccDateReceived)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblDateReceived)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Record_Replacement_Item_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecordReplacementItem"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Me.FormTitle
        CType(Me.uccDateReceived, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
