Partial Class frmGenerateRebateProjection
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboMonthOf As System.Windows.Forms.ComboBox
    Friend WithEvents lblMonthOf As System.Windows.Forms.Label
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents lblSupplier As System.Windows.Forms.Label
    Friend WithEvents cboCommodity As System.Windows.Forms.ComboBox
    Friend WithEvents lblCommodity As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cboMonthOf = New System.Windows.Forms.ComboBox()
        Me.lblMonthOf = New System.Windows.Forms.Label()
        Me.cboSupplier = New System.Windows.Forms.ComboBox()
        Me.lblSupplier = New System.Windows.Forms.Label()
        Me.cboCommodity = New System.Windows.Forms.ComboBox()
        Me.lblCommodity = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(316, 124)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(232, 124)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'cboMonthOf
        '
        Me.cboMonthOf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonthOf.Location = New System.Drawing.Point(88, 16)
        Me.cboMonthOf.Name = "cboMonthOf"
        Me.cboMonthOf.Size = New System.Drawing.Size(112, 21)
        Me.cboMonthOf.TabIndex = 0
        Me.cboMonthOf.Tag = "Month of"
        '
        'lblMonthOf
        '
        Me.lblMonthOf.Location = New System.Drawing.Point(36, 20)
        Me.lblMonthOf.Name = "lblMonthOf"
        Me.lblMonthOf.Size = New System.Drawing.Size(48, 16)
        Me.lblMonthOf.TabIndex = 38
        Me.lblMonthOf.Text = "Month of "
        '
        'cboSupplier
        '
        Me.cboSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupplier.Location = New System.Drawing.Point(88, 80)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Size = New System.Drawing.Size(296, 21)
        Me.cboSupplier.TabIndex = 2
        Me.cboSupplier.Tag = "Rebate Supplier"
        '
        'lblSupplier
        '
        Me.lblSupplier.Location = New System.Drawing.Point(36, 84)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(46, 16)
        Me.lblSupplier.TabIndex = 40
        Me.lblSupplier.Text = "Supplier"
        Me.lblSupplier.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCommodity
        '
        Me.cboCommodity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommodity.Location = New System.Drawing.Point(88, 48)
        Me.cboCommodity.Name = "cboCommodity"
        Me.cboCommodity.Size = New System.Drawing.Size(112, 21)
        Me.cboCommodity.TabIndex = 1
        Me.cboCommodity.Tag = "Commodity"
        '
        'lblCommodity
        '
        Me.lblCommodity.AutoSize = True
        Me.lblCommodity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCommodity.Location = New System.Drawing.Point(20, 52)
        Me.lblCommodity.Name = "lblCommodity"
        Me.lblCommodity.Size = New System.Drawing.Size(62, 16)
        Me.lblCommodity.TabIndex = 43
        Me.lblCommodity.Text = "Commodity"
        Me.lblCommodity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmGenerateRebateProjection
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 156)
        Me.Controls.Add(Me.cboCommodity)
        Me.Controls.Add(Me.lblCommodity)
        Me.Controls.Add(Me.cboSupplier)
        Me.Controls.Add(Me.lblSupplier)
        Me.Controls.Add(Me.cboMonthOf)
        Me.Controls.Add(Me.lblMonthOf)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Generate_Rebate_Projection_Worksheet_Report_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateRebateProjection"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GenerateRebateProjection"
        Me.ResumeLayout(False)

    End Sub

End Class
