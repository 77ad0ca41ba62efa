Imports DRALENIA.BPDS.Events
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Extensions
Imports DRALENIA.BPDS.SortableCollections
Imports DRALENIA.BPDS.Windows.Forms
Namespace WIC.Windows.Inventory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReturnToManufacturer

  Inherits DRALENIA.BPDS.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents lblProduct As System.Windows.Forms.Label
  Friend WithEvents lblProductData As System.Windows.Forms.Label
  Friend WithEvents lblId As System.Windows.Forms.Label
  Friend WithEvents lblDateReturned As System.Windows.Forms.Label
  Friend WithEvents lblRMANumber As System.Windows.Forms.Label
  Friend WithEvents lblQuantity As System.Windows.Forms.Label
  Friend WithEvents lblNotes As System.Windows.Forms.Label
  Friend WithEvents lblIdData As System.Windows.Forms.Label
  Friend WithEvents uccDateReturned As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
  Friend WithEvents txtRMANumber As System.Windows.Forms.TextBox
  Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
  Friend WithEvents txtNotes As System.Windows.Forms.TextBox
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReturnToManufacturer))
    Me.btnOK = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.lblProduct = New System.Windows.Forms.Label
    Me.lblProductData = New System.Windows.Forms.Label
    Me.lblId = New System.Windows.Forms.Label
    Me.lblDateReturned = New System.Windows.Forms.Label
    Me.lblRMANumber = New System.Windows.Forms.Label
    Me.lblQuantity = New System.Windows.Forms.Label
    Me.lblNotes = New System.Windows.Forms.Label
    Me.lblIdData = New System.Windows.Forms.Label
    Me.uccDateReturned = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Me.txtRMANumber = New System.Windows.Forms.TextBox
    Me.txtQuantity = New System.Windows.Forms.TextBox
    Me.txtNotes = New System.Windows.Forms.TextBox
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    CType(Me.uccDateReturned, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnOK
    '
    Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnOK.Location = New System.Drawing.Point(322, 304)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 12
    Me.btnOK.Text = "OK"
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Location = New System.Drawing.Point(418, 304)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 13
    Me.btnCancel.Text = "Cancel"
    '
    'lblProduct
    '
    Me.lblProduct.Location = New System.Drawing.Point(12, 16)
    Me.lblProduct.Name = "lblProduct"
    Me.lblProduct.Size = New System.Drawing.Size(80, 16)
    Me.lblProduct.TabIndex = 0
    Me.lblProduct.Text = "Product"
    Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
    '
    'lblProductData
    '
    Me.lblProductData.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblProductData.Location = New System.Drawing.Point(100, 16)
    Me.lblProductData.Name = "lblProductData"
    Me.lblProductData.Size = New System.Drawing.Size(392, 38)
    Me.lblProductData.TabIndex = 1
    '
    'lblId
    '
    Me.lblId.Location = New System.Drawing.Point(15, 57)
    Me.lblId.Name = "lblId"
    Me.lblId.Size = New System.Drawing.Size(80, 16)
    Me.lblId.TabIndex = 2
    Me.lblId.Text = "ID"
    Me.lblId.TextAlign = System.Drawing.ContentAlignment.BottomRight
    '
    'lblDateReturned
    '
    Me.lblDateReturned.Location = New System.Drawing.Point(15, 89)
    Me.lblDateReturned.Name = "lblDateReturned"
    Me.lblDateReturned.Size = New System.Drawing.Size(80, 16)
    Me.lblDateReturned.TabIndex = 4
    Me.lblDateReturned.Text = "Date Returned"
    Me.lblDateReturned.TextAlign = System.Drawing.ContentAlignment.BottomRight
    '
    'lblRMANumber
    '
    Me.lblRMANumber.Location = New System.Drawing.Point(15, 121)
    Me.lblRMANumber.Name = "lblRMANumber"
    Me.lblRMANumber.Size = New System.Drawing.Size(80, 16)
    Me.lblRMANumber.TabIndex = 6
    Me.lblRMANumber.Text = "RMA Number"
    Me.lblRMANumber.TextAlign = System.Drawing.ContentAlignment.BottomRight
    '
    'lblQuantity
    '
    Me.lblQuantity.Location = New System.Drawing.Point(15, 153)
    Me.lblQuantity.Name = "lblQuantity"
    Me.lblQuantity.Size = New System.Drawing.Size(80, 16)
    Me.lblQuantity.TabIndex = 8
    Me.lblQuantity.Text = "Quantity"
    Me.lblQuantity.TextAlign = System.Drawing.ContentAlignment.BottomRight
    '
    'lblNotes
    '
    Me.lblNotes.Location = New System.Drawing.Point(7, 185)
    Me.lblNotes.Name = "lblNotes"
    Me.lblNotes.Size = New System.Drawing.Size(36, 16)
    Me.lblNotes.TabIndex = 10
    Me.lblNotes.Text = "Notes"
    Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.BottomRight
    '
    'lblIdData
    '
    Me.lblIdData.ForeColor = System.Drawing.SystemColors.Highlight
    Me.lblIdData.Location = New System.Drawing.Point(101, 57)
    Me.lblIdData.Name = "lblIdData"
    Me.lblIdData.Size = New System.Drawing.Size(176, 16)
    Me.lblIdData.TabIndex = 3
    Me.lblIdData.TextAlign = System.Drawing.ContentAlignment.BottomLeft
    '
    'uccDateReturned
    '
    Me.uccDateReturned.BackColor = System.Drawing.SystemColors.Window
    Me.uccDateReturned.DateButtons.Add(DateButton1)
    Me.uccDateReturned.Location = New System.Drawing.Point(104, 84)
    Me.uccDateReturned.Name = "uccDateReturned"
    Me.uccDateReturned.NonAutoSizeHeight = 23
    Me.uccDateReturned.NullDateLabel = ""
    Me.uccDateReturned.Size = New System.Drawing.Size(96, 21)
    Me.uccDateReturned.TabIndex = 5
    Me.uccDateReturned.Tag = "uccDateReturned"
    Me.uccDateReturned.Value = resources.GetObject("uccDateReturned.Value")
    '
    'txtRMANumber
    '
    Me.txtRMANumber.Location = New System.Drawing.Point(104, 121)
    Me.txtRMANumber.MaxLength = 30
    Me.txtRMANumber.Name = "txtRMANumber"
    Me.txtRMANumber.Size = New System.Drawing.Size(224, 20)
    Me.txtRMANumber.TabIndex = 7
    Me.txtRMANumber.Tag = "txtRMANumber"
    '
    'txtQuantity
    '
    Me.txtQuantity.Location = New System.Drawing.Point(104, 153)
    Me.txtQuantity.MaxLength = 6
    Me.txtQuantity.Name = "txtQuantity"
    Me.txtQuantity.Size = New System.Drawing.Size(64, 20)
    Me.txtQuantity.TabIndex = 9
    Me.txtQuantity.Tag = "txtQuantity"
    '
    'txtNotes
    '
    Me.txtNotes.Location = New System.Drawing.Point(15, 209)
    Me.txtNotes.MaxLength = 400
    Me.txtNotes.Multiline = True
    Me.txtNotes.Name = "txtNotes"
    Me.txtNotes.Size = New System.Drawing.Size(477, 80)
    Me.txtNotes.TabIndex = 11
    Me.txtNotes.Tag = "txtNotes"
    '
    'frmReturnToManufacturer
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(505, 338)
    Me.Controls.Add(Me.txtNotes)
    Me.Controls.Add(Me.txtQuantity)
    Me.Controls.Add(Me.txtRMANumber)
    Me.Controls.Add(Me.uccDateReturned)
    Me.Controls.Add(Me.lblIdData)
    Me.Controls.Add(Me.lblNotes)
    Me.Controls.Add(Me.lblQuantity)
    Me.Controls.Add(Me.lblRMANumber)
    Me.Controls.Add(Me.lblDateReturned)
    Me.Controls.Add(Me.lblId)
    Me.Controls.Add(Me.lblProductData)
    Me.Controls.Add(Me.lblProduct)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.HelpProvider1.SetHelpKeyword(Me, "SO\Return_Inventory_to_Manufacturer_SCREEN.htm")
    Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmReturnToManufacturer"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Return Inventory to Manufacturer"
    CType(Me.uccDateReturned, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
End Namespace
