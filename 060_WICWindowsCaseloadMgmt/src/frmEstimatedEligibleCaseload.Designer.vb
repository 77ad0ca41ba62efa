Partial Class frmEstimatedEligibleCaseload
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents grpQuadrant As System.Windows.Forms.GroupBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnNewMonth As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboMonths As System.Windows.Forms.ComboBox
    Friend WithEvents ugCaseloads As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        resources = New System.Resources.ResourceManager(GetType(frmEstimatedEligibleCaseload))
        Me.cboMonths = New System.Windows.Forms.ComboBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.grpQuadrant = New System.Windows.Forms.GroupBox
        Me.ugCaseloads = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.btnNewMonth = New System.Windows.Forms.Button
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpQuadrant.SuspendLayout()
        CType(Me.ugCaseloads, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboMonths
        '
        Me.cboMonths.DisplayMember = "0"
        Me.cboMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonths.Location = New System.Drawing.Point(250, 353)
        Me.cboMonths.Name = "cboMonths"
        Me.cboMonths.Size = New System.Drawing.Size(76, 21)
        Me.cboMonths.TabIndex = 5
        Me.cboMonths.ValueMember = "0"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(206, 353)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(40, 21)
        Me.lblMonth.TabIndex = 4
        Me.lblMonth.Text = "Month"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpQuadrant
        '
        Me.grpQuadrant.Controls.Add(Me.ugCaseloads)
        Me.grpQuadrant.Location = New System.Drawing.Point(8, 44)
        Me.grpQuadrant.Name = "grpQuadrant"
        Me.grpQuadrant.Size = New System.Drawing.Size(516, 296)
        Me.grpQuadrant.TabIndex = 2
        Me.grpQuadrant.TabStop = False
        '
        'ugCaseloads
        '
        Me.ugCaseloads.Cursor = System.Windows.Forms.Cursors.Default
        appearance22.BackColor = System.Drawing.SystemColors.Window
        Me.ugCaseloads.DisplayLayout.Appearance = appearance22
        UltraGridBand4.GroupHeadersVisible = False
        Me.ugCaseloads.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.ugCaseloads.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ugCaseloads.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugCaseloads.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugCaseloads.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.ugCaseloads.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.ugCaseloads.Location = New System.Drawing.Point(8, 13)
        Me.ugCaseloads.Name = "ugCaseloads"
        Me.ugCaseloads.Size = New System.Drawing.Size(499, 276)
        Me.ugCaseloads.TabIndex = 0
        Me.ugCaseloads.Tag = "CountyCaseloads"
        Me.ugCaseloads.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'btnNewMonth
        '
        Me.btnNewMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewMonth.Location = New System.Drawing.Point(92, 352)
        Me.btnNewMonth.Name = "btnNewMonth"
        Me.btnNewMonth.Size = New System.Drawing.Size(84, 23)
        Me.btnNewMonth.TabIndex = 3
        Me.btnNewMonth.Text = "&New Month"
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Location = New System.Drawing.Point(50, 12)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(460, 21)
        Me.cboClinic.TabIndex = 1
        Me.cboClinic.Tag = "Clinic"
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(10, 16)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(36, 14)
        Me.lblClinic.TabIndex = 0
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(448, 352)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(360, 352)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'frmEstimatedEligibleCaseload
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(532, 382)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.grpQuadrant)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.cboMonths)
        Me.Controls.Add(Me.btnNewMonth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEstimatedEligibleCaseload"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caseload"
        Me.grpQuadrant.ResumeLayout(False)
        CType(Me.ugCaseloads, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
