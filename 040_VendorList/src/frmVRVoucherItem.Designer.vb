Partial Class frmVRVoucherItem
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFoodDistributionItem As System.Windows.Forms.Label
    Friend WithEvents lblQuantityIssued As System.Windows.Forms.Label
    Friend WithEvents txtQuantityAllowed As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVRVoucherItem))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblFoodDistributionItem = New System.Windows.Forms.Label
        Me.lblQuantityIssued = New System.Windows.Forms.Label
        Me.txtQuantityAllowed = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Food Distribution Item"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(296, 111)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Quantity Issued"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(200, 111)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(22, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 23)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Quantity Allowed"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFoodDistributionItem
        '
        Me.lblFoodDistributionItem.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblFoodDistributionItem.Location = New System.Drawing.Point(144, 8)
        Me.lblFoodDistributionItem.Name = "lblFoodDistributionItem"
        Me.lblFoodDistributionItem.Size = New System.Drawing.Size(216, 24)
        Me.lblFoodDistributionItem.TabIndex = 7
        Me.lblFoodDistributionItem.Text = "Desc"
        Me.lblFoodDistributionItem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQuantityIssued
        '
        Me.lblQuantityIssued.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblQuantityIssued.Location = New System.Drawing.Point(144, 40)
        Me.lblQuantityIssued.Name = "lblQuantityIssued"
        Me.lblQuantityIssued.Size = New System.Drawing.Size(100, 16)
        Me.lblQuantityIssued.TabIndex = 8
        Me.lblQuantityIssued.Text = "Qty"
        Me.lblQuantityIssued.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQuantityAllowed
        '
        Me.txtQuantityAllowed.Location = New System.Drawing.Point(144, 72)
        Me.txtQuantityAllowed.MaxLength = 3
        Me.txtQuantityAllowed.Name = "txtQuantityAllowed"
        Me.txtQuantityAllowed.Size = New System.Drawing.Size(72, 20)
        Me.txtQuantityAllowed.TabIndex = 0
        Me.txtQuantityAllowed.Text = ""
        '
        'frmVRVoucherItem
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(378, 152)
        Me.Controls.Add(Me.txtQuantityAllowed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblQuantityIssued)
        Me.Controls.Add(Me.lblFoodDistributionItem)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVRVoucherItem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Quantity Allowed"
        Me.ResumeLayout(False)

    End Sub

End Class
