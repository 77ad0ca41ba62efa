Namespace WIC.Windows.Inventory

    Partial Class frmInventoryLocation
        Inherits DRALENIA.BPDS.Windows.Forms.Form

        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnCancel As System.Windows.Forms.Button
        Friend WithEvents lblClinic As System.Windows.Forms.Label
        Friend WithEvents lblAgency As System.Windows.Forms.Label
        Friend WithEvents chkClinicLocation As System.Windows.Forms.CheckBox
        Friend WithEvents lblLocation As System.Windows.Forms.Label
        Friend WithEvents txtLocation As System.Windows.Forms.TextBox
        Friend WithEvents cboAgencies As System.Windows.Forms.ComboBox
        Friend WithEvents cboClinics As System.Windows.Forms.ComboBox
        Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            btnOK = New System.Windows.Forms.Button()
            btnCancel = New System.Windows.Forms.Button()
            cboAgencies = New System.Windows.Forms.ComboBox()
            cboClinics = New System.Windows.Forms.ComboBox()
            lblClinic = New System.Windows.Forms.Label()
            lblLocation = New System.Windows.Forms.Label()
            lblAgency = New System.Windows.Forms.Label()
            chkClinicLocation = New System.Windows.Forms.CheckBox()
            txtLocation = New System.Windows.Forms.TextBox()
            HelpProvider1 = New System.Windows.Forms.HelpProvider()
            SuspendLayout()
            '
            'btnOK
            '
            btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
            btnOK.Location = New System.Drawing.Point(120, 156)
            btnOK.Name = "btnOK"
            btnOK.TabIndex = 7
            btnOK.Text = "OK"
            '
            'btnCancel
            '
            btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
            btnCancel.Location = New System.Drawing.Point(204, 156)
            btnCancel.Name = "btnCancel"
            btnCancel.TabIndex = 8
            btnCancel.Text = "Cancel"
            '
            'cboAgencies
            '
            cboAgencies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            cboAgencies.Location = New System.Drawing.Point(64, 84)
            cboAgencies.Name = "cboAgencies"
            cboAgencies.Size = New System.Drawing.Size(212, 21)
            cboAgencies.TabIndex = 4
            cboAgencies.Tag = "Agencies"
            '
            'cboClinics
            '
            cboClinics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            cboClinics.Location = New System.Drawing.Point(64, 112)
            cboClinics.Name = "cboClinics"
            cboClinics.Size = New System.Drawing.Size(212, 21)
            cboClinics.TabIndex = 6
            cboClinics.Tag = "Clinics"
            '
            'lblClinic
            '
            lblClinic.AutoSize = True
            lblClinic.Location = New System.Drawing.Point(28, 116)
            lblClinic.Name = "lblClinic"
            lblClinic.Size = New System.Drawing.Size(32, 16)
            lblClinic.TabIndex = 5
            lblClinic.Text = "Clinic"
            lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblLocation
            '
            lblLocation.AutoSize = True
            lblLocation.Location = New System.Drawing.Point(12, 44)
            lblLocation.Name = "lblLocation"
            lblLocation.Size = New System.Drawing.Size(47, 16)
            lblLocation.TabIndex = 1
            lblLocation.Text = "Location"
            lblLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'lblAgency
            '
            lblAgency.AutoSize = True
            lblAgency.Location = New System.Drawing.Point(18, 88)
            lblAgency.Name = "lblAgency"
            lblAgency.Size = New System.Drawing.Size(42, 16)
            lblAgency.TabIndex = 3
            lblAgency.Text = "Agency"
            lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'chkClinicLocation
            '
            chkClinicLocation.FlatStyle = System.Windows.Forms.FlatStyle.System
            chkClinicLocation.Location = New System.Drawing.Point(64, 8)
            chkClinicLocation.Name = "chkClinicLocation"
            chkClinicLocation.Size = New System.Drawing.Size(112, 24)
            chkClinicLocation.TabIndex = 0
            chkClinicLocation.Tag = "ClinicLocation"
            chkClinicLocation.Text = "Location is a Clinic"
            '
            'txtLocation
            '
            txtLocation.Location = New System.Drawing.Point(64, 40)
            txtLocation.MaxLength = 80
            txtLocation.Name = "txtLocation"
            txtLocation.Size = New System.Drawing.Size(208, 20)
            txtLocation.TabIndex = 2
            txtLocation.Tag = "Location"
            txtLocation.Text = ""
            '
            'frmInventoryLocation
            '
            AcceptButton = btnOK
            AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            CancelButton = btnCancel
            ClientSize = New System.Drawing.Size(290, 188)
            Controls.Add(txtLocation)
            Controls.Add(chkClinicLocation)
            Controls.Add(lblClinic)
            Controls.Add(lblLocation)
            Controls.Add(lblAgency)
            Controls.Add(btnCancel)
            Controls.Add(btnOK)
            Controls.Add(cboAgencies)
            Controls.Add(cboClinics)
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
            HelpProvider1.SetHelpKeyword(Me, "SO\Location_SCREEN.htm")
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
            MaximizeBox = False
            MinimizeBox = False
            Name = "frmInventoryLocation"
            HelpProvider1.SetShowHelp(Me, True)
            ShowInTaskbar = False
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Tag = "LocationDialog"
            Text = Title
            ResumeLayout(False)

        End Sub

    End Class
End Namespace
