Namespace WIC.Windows.Inventory
Partial Public Class frmManageConsignedBreastpumps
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents lblDisposition As System.Windows.Forms.Label
    Friend WithEvents lblSeralNumber As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents cboDisposition As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnLoanBreastpump As System.Windows.Forms.Button
    Friend WithEvents btnReturnBreastpump As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgConsignedBreastpumps As WIC.Windows.Common.DataGrid
    Friend WithEvents btnRetireBreastpump As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblClinic = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.lblDisposition = New System.Windows.Forms.Label
        Me.lblSeralNumber = New System.Windows.Forms.Label
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.cboDisposition = New System.Windows.Forms.ComboBox
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnLoanBreastpump = New System.Windows.Forms.Button
        Me.btnReturnBreastpump = New System.Windows.Forms.Button
        Me.btnRetireBreastpump = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgConsignedBreastpumps = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgConsignedBreastpumps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(25, 10)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(80, 16)
        Me.lblClinic.TabIndex = 0
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(25, 42)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(80, 16)
        Me.lblProduct.TabIndex = 1
        Me.lblProduct.Text = "Product"
        Me.lblProduct.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblDisposition
        '
        Me.lblDisposition.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblDisposition.Location = New System.Drawing.Point(25, 74)
        Me.lblDisposition.Name = "lblDisposition"
        Me.lblDisposition.Size = New System.Drawing.Size(80, 16)
        Me.lblDisposition.TabIndex = 2
        Me.lblDisposition.Text = "Disposition"
        Me.lblDisposition.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblSeralNumber
        '
        Me.lblSeralNumber.Location = New System.Drawing.Point(25, 106)
        Me.lblSeralNumber.Name = "lblSeralNumber"
        Me.lblSeralNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSeralNumber.Size = New System.Drawing.Size(80, 16)
        Me.lblSeralNumber.TabIndex = 3
        Me.lblSeralNumber.Text = "Serial Number"
        Me.lblSeralNumber.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(112, 8)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(360, 21)
        Me.cboClinic.TabIndex = 4
        Me.cboClinic.Tag = "cboClinic"
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.Location = New System.Drawing.Point(112, 40)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(360, 21)
        Me.cboProduct.TabIndex = 5
        Me.cboProduct.Tag = "cboProduct"
        '
        'cboDisposition
        '
        Me.cboDisposition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisposition.Location = New System.Drawing.Point(112, 72)
        Me.cboDisposition.Name = "cboDisposition"
        Me.cboDisposition.Size = New System.Drawing.Size(160, 21)
        Me.cboDisposition.TabIndex = 6
        Me.cboDisposition.Tag = "cboDisposition"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(112, 104)
        Me.txtSerialNumber.MaxLength = 20
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(136, 20)
        Me.txtSerialNumber.TabIndex = 7
        Me.txtSerialNumber.Tag = "txtSerialNumber"
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(504, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "&Search"
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClear.Location = New System.Drawing.Point(504, 40)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 9
        Me.btnClear.Text = "&Clear"
        '
        'btnLoanBreastpump
        '
        Me.btnLoanBreastpump.Enabled = False
        Me.btnLoanBreastpump.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLoanBreastpump.Location = New System.Drawing.Point(16, 304)
        Me.btnLoanBreastpump.Name = "btnLoanBreastpump"
        Me.btnLoanBreastpump.Size = New System.Drawing.Size(120, 23)
        Me.btnLoanBreastpump.TabIndex = 10
        Me.btnLoanBreastpump.Text = "&Loan Breastpump"
        '
        'btnReturnBreastpump
        '
        Me.btnReturnBreastpump.Enabled = False
        Me.btnReturnBreastpump.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReturnBreastpump.Location = New System.Drawing.Point(160, 304)
        Me.btnReturnBreastpump.Name = "btnReturnBreastpump"
        Me.btnReturnBreastpump.Size = New System.Drawing.Size(112, 23)
        Me.btnReturnBreastpump.TabIndex = 11
        Me.btnReturnBreastpump.Text = "&Return Breastpump"
        '
        'btnRetireBreastpump
        '
        Me.btnRetireBreastpump.Enabled = False
        Me.btnRetireBreastpump.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRetireBreastpump.Location = New System.Drawing.Point(296, 304)
        Me.btnRetireBreastpump.Name = "btnRetireBreastpump"
        Me.btnRetireBreastpump.Size = New System.Drawing.Size(120, 23)
        Me.btnRetireBreastpump.TabIndex = 12
        Me.btnRetireBreastpump.Text = "Re&tire Breastpump"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(504, 304)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        '
        'dgConsignedBreastpumps
        '
        Me.dgConsignedBreastpumps.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgConsignedBreastpumps.CaptionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgConsignedBreastpumps.CaptionVisible = False
        Me.dgConsignedBreastpumps.DataMember = ""
        Me.dgConsignedBreastpumps.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgConsignedBreastpumps.Location = New System.Drawing.Point(16, 136)
        Me.dgConsignedBreastpumps.Mode = WIC.Windows.Common.SelectionMode.Single
        Me.dgConsignedBreastpumps.Name = "dgConsignedBreastpumps"
        Me.dgConsignedBreastpumps.RowHeadersVisible = False
        Me.dgConsignedBreastpumps.Size = New System.Drawing.Size(560, 144)
        Me.dgConsignedBreastpumps.TabIndex = 14
        '
        'frmManageConsignedBreastpumps
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(592, 334)
        Me.Controls.Add(Me.dgConsignedBreastpumps)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRetireBreastpump)
        Me.Controls.Add(Me.btnReturnBreastpump)
        Me.Controls.Add(Me.btnLoanBreastpump)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.cboDisposition)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblSeralNumber)
        Me.Controls.Add(Me.lblDisposition)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.lblClinic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageConsignedBreastpumps"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = InitialWindowTitle
        CType(Me.dgConsignedBreastpumps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
