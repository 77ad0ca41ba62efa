<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjunctiveEligibility
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdjunctiveEligibility))
        Me.lblInstruc = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpAdditionalOptions = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgvAdditionalOptions = New WIC.Windows.Common.EditableDataGridView
        Me.grpStandardOptions = New WIC.Windows.Common.GroupBox(Me.components)
        Me.lblFDPIR = New System.Windows.Forms.Label
        Me.lblMedicaid = New System.Windows.Forms.Label
        Me.lblTANF = New System.Windows.Forms.Label
        Me.lblFoodStamps = New System.Windows.Forms.Label
        Me.cbxFDPIR = New System.Windows.Forms.CheckBox
        Me.cbxMedicaid = New System.Windows.Forms.CheckBox
        Me.cbxTANF = New System.Windows.Forms.CheckBox
        Me.cbxFoodStamps = New System.Windows.Forms.CheckBox
        Me.lblActive = New System.Windows.Forms.Label
        Me.cbxFIOFDPIR = New System.Windows.Forms.CheckBox
        Me.txtNameFDPIR = New System.Windows.Forms.TextBox
        Me.cbxFIOMedicaid = New System.Windows.Forms.CheckBox
        Me.txtNameMedicaid = New System.Windows.Forms.TextBox
        Me.cbxFIOTANF = New System.Windows.Forms.CheckBox
        Me.txtNameTANF = New System.Windows.Forms.TextBox
        Me.cbxFIOFoodStamps = New System.Windows.Forms.CheckBox
        Me.txtNameFoodStamps = New System.Windows.Forms.TextBox
        Me.lblIndividual = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpAdditionalOptions.SuspendLayout()
        CType(Me.dgvAdditionalOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStandardOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInstruc
        '
        Me.lblInstruc.Location = New System.Drawing.Point(12, 10)
        Me.lblInstruc.Name = "lblInstruc"
        Me.lblInstruc.Size = New System.Drawing.Size(512, 68)
        Me.lblInstruc.TabIndex = 0
        Me.lblInstruc.Text = resources.GetString("lblInstruc.Text")
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(337, 493)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 16
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(437, 493)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpAdditionalOptions
        '
        Me.grpAdditionalOptions.BackColor = System.Drawing.SystemColors.Control
        Me.grpAdditionalOptions.Controls.Add(Me.dgvAdditionalOptions)
        Me.grpAdditionalOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAdditionalOptions.Location = New System.Drawing.Point(12, 291)
        Me.grpAdditionalOptions.Name = "grpAdditionalOptions"
        Me.grpAdditionalOptions.Size = New System.Drawing.Size(512, 187)
        Me.grpAdditionalOptions.TabIndex = 14
        Me.grpAdditionalOptions.TabStop = False
        Me.grpAdditionalOptions.Text = "Additional Adjunctive Eligibility Options"
        '
        'dgvAdditionalOptions
        '
        Me.dgvAdditionalOptions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAdditionalOptions.Location = New System.Drawing.Point(6, 26)
        Me.dgvAdditionalOptions.MultiSelect = False
        Me.dgvAdditionalOptions.Name = "dgvAdditionalOptions"
        Me.dgvAdditionalOptions.Size = New System.Drawing.Size(500, 155)
        Me.dgvAdditionalOptions.StandardTab = True
        Me.dgvAdditionalOptions.TabIndex = 15
        '
        'grpStandardOptions
        '
        Me.grpStandardOptions.BackColor = System.Drawing.SystemColors.Control
        Me.grpStandardOptions.Controls.Add(Me.lblFDPIR)
        Me.grpStandardOptions.Controls.Add(Me.lblMedicaid)
        Me.grpStandardOptions.Controls.Add(Me.lblTANF)
        Me.grpStandardOptions.Controls.Add(Me.lblFoodStamps)
        Me.grpStandardOptions.Controls.Add(Me.cbxFDPIR)
        Me.grpStandardOptions.Controls.Add(Me.cbxMedicaid)
        Me.grpStandardOptions.Controls.Add(Me.cbxTANF)
        Me.grpStandardOptions.Controls.Add(Me.cbxFoodStamps)
        Me.grpStandardOptions.Controls.Add(Me.lblActive)
        Me.grpStandardOptions.Controls.Add(Me.cbxFIOFDPIR)
        Me.grpStandardOptions.Controls.Add(Me.txtNameFDPIR)
        Me.grpStandardOptions.Controls.Add(Me.cbxFIOMedicaid)
        Me.grpStandardOptions.Controls.Add(Me.txtNameMedicaid)
        Me.grpStandardOptions.Controls.Add(Me.cbxFIOTANF)
        Me.grpStandardOptions.Controls.Add(Me.txtNameTANF)
        Me.grpStandardOptions.Controls.Add(Me.cbxFIOFoodStamps)
        Me.grpStandardOptions.Controls.Add(Me.txtNameFoodStamps)
        Me.grpStandardOptions.Controls.Add(Me.lblIndividual)
        Me.grpStandardOptions.Controls.Add(Me.lblName)
        Me.grpStandardOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStandardOptions.Location = New System.Drawing.Point(12, 82)
        Me.grpStandardOptions.Name = "grpStandardOptions"
        Me.grpStandardOptions.Size = New System.Drawing.Size(512, 192)
        Me.grpStandardOptions.TabIndex = 1
        Me.grpStandardOptions.TabStop = False
        Me.grpStandardOptions.Text = "Standard Adjunctive Eligibility Options"
        '
        'lblFDPIR
        '
        Me.lblFDPIR.AutoSize = True
        Me.lblFDPIR.Location = New System.Drawing.Point(51, 155)
        Me.lblFDPIR.Name = "lblFDPIR"
        Me.lblFDPIR.Size = New System.Drawing.Size(39, 13)
        Me.lblFDPIR.TabIndex = 51
        Me.lblFDPIR.Text = "FDPIR"
        Me.lblFDPIR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMedicaid
        '
        Me.lblMedicaid.AutoSize = True
        Me.lblMedicaid.Location = New System.Drawing.Point(40, 119)
        Me.lblMedicaid.Name = "lblMedicaid"
        Me.lblMedicaid.Size = New System.Drawing.Size(50, 13)
        Me.lblMedicaid.TabIndex = 50
        Me.lblMedicaid.Text = "Medicaid"
        Me.lblMedicaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTANF
        '
        Me.lblTANF.AutoSize = True
        Me.lblTANF.Location = New System.Drawing.Point(55, 85)
        Me.lblTANF.Name = "lblTANF"
        Me.lblTANF.Size = New System.Drawing.Size(35, 13)
        Me.lblTANF.TabIndex = 49
        Me.lblTANF.Text = "TANF"
        Me.lblTANF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFoodStamps
        '
        Me.lblFoodStamps.AutoSize = True
        Me.lblFoodStamps.Location = New System.Drawing.Point(21, 47)
        Me.lblFoodStamps.Name = "lblFoodStamps"
        Me.lblFoodStamps.Size = New System.Drawing.Size(69, 13)
        Me.lblFoodStamps.TabIndex = 48
        Me.lblFoodStamps.Text = "Food Stamps"
        Me.lblFoodStamps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxFDPIR
        '
        Me.cbxFDPIR.AutoSize = True
        Me.cbxFDPIR.Location = New System.Drawing.Point(465, 155)
        Me.cbxFDPIR.Name = "cbxFDPIR"
        Me.cbxFDPIR.Size = New System.Drawing.Size(15, 14)
        Me.cbxFDPIR.TabIndex = 13
        Me.cbxFDPIR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxFDPIR.UseVisualStyleBackColor = True
        '
        'cbxMedicaid
        '
        Me.cbxMedicaid.AutoSize = True
        Me.cbxMedicaid.Location = New System.Drawing.Point(465, 119)
        Me.cbxMedicaid.Name = "cbxMedicaid"
        Me.cbxMedicaid.Size = New System.Drawing.Size(15, 14)
        Me.cbxMedicaid.TabIndex = 10
        Me.cbxMedicaid.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxMedicaid.UseVisualStyleBackColor = True
        '
        'cbxTANF
        '
        Me.cbxTANF.AutoSize = True
        Me.cbxTANF.Location = New System.Drawing.Point(465, 84)
        Me.cbxTANF.Name = "cbxTANF"
        Me.cbxTANF.Size = New System.Drawing.Size(15, 14)
        Me.cbxTANF.TabIndex = 7
        Me.cbxTANF.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxTANF.UseVisualStyleBackColor = True
        '
        'cbxFoodStamps
        '
        Me.cbxFoodStamps.AutoSize = True
        Me.cbxFoodStamps.Location = New System.Drawing.Point(465, 45)
        Me.cbxFoodStamps.Name = "cbxFoodStamps"
        Me.cbxFoodStamps.Size = New System.Drawing.Size(15, 14)
        Me.cbxFoodStamps.TabIndex = 4
        Me.cbxFoodStamps.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbxFoodStamps.UseVisualStyleBackColor = True
        '
        'lblActive
        '
        Me.lblActive.AutoSize = True
        Me.lblActive.Location = New System.Drawing.Point(453, 21)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(37, 13)
        Me.lblActive.TabIndex = 43
        Me.lblActive.Text = "Active"
        '
        'cbxFIOFDPIR
        '
        Me.cbxFIOFDPIR.AutoSize = True
        Me.cbxFIOFDPIR.Location = New System.Drawing.Point(359, 155)
        Me.cbxFIOFDPIR.Name = "cbxFIOFDPIR"
        Me.cbxFIOFDPIR.Size = New System.Drawing.Size(15, 14)
        Me.cbxFIOFDPIR.TabIndex = 12
        Me.cbxFIOFDPIR.UseVisualStyleBackColor = True
        '
        'txtNameFDPIR
        '
        Me.txtNameFDPIR.Location = New System.Drawing.Point(97, 152)
        Me.txtNameFDPIR.MaxLength = 20
        Me.txtNameFDPIR.Name = "txtNameFDPIR"
        Me.txtNameFDPIR.Size = New System.Drawing.Size(225, 20)
        Me.txtNameFDPIR.TabIndex = 11
        Me.txtNameFDPIR.Tag = "FDPIR"
        '
        'cbxFIOMedicaid
        '
        Me.cbxFIOMedicaid.AutoSize = True
        Me.cbxFIOMedicaid.Location = New System.Drawing.Point(359, 119)
        Me.cbxFIOMedicaid.Name = "cbxFIOMedicaid"
        Me.cbxFIOMedicaid.Size = New System.Drawing.Size(15, 14)
        Me.cbxFIOMedicaid.TabIndex = 9
        Me.cbxFIOMedicaid.UseVisualStyleBackColor = True
        '
        'txtNameMedicaid
        '
        Me.txtNameMedicaid.Location = New System.Drawing.Point(97, 116)
        Me.txtNameMedicaid.MaxLength = 20
        Me.txtNameMedicaid.Name = "txtNameMedicaid"
        Me.txtNameMedicaid.Size = New System.Drawing.Size(225, 20)
        Me.txtNameMedicaid.TabIndex = 8
        Me.txtNameMedicaid.Tag = "Medicaid"
        '
        'cbxFIOTANF
        '
        Me.cbxFIOTANF.AutoSize = True
        Me.cbxFIOTANF.Location = New System.Drawing.Point(359, 84)
        Me.cbxFIOTANF.Name = "cbxFIOTANF"
        Me.cbxFIOTANF.Size = New System.Drawing.Size(15, 14)
        Me.cbxFIOTANF.TabIndex = 6
        Me.cbxFIOTANF.UseVisualStyleBackColor = True
        '
        'txtNameTANF
        '
        Me.txtNameTANF.Location = New System.Drawing.Point(97, 82)
        Me.txtNameTANF.MaxLength = 20
        Me.txtNameTANF.Name = "txtNameTANF"
        Me.txtNameTANF.Size = New System.Drawing.Size(225, 20)
        Me.txtNameTANF.TabIndex = 5
        Me.txtNameTANF.Tag = "TANF"
        '
        'cbxFIOFoodStamps
        '
        Me.cbxFIOFoodStamps.AutoSize = True
        Me.cbxFIOFoodStamps.Location = New System.Drawing.Point(359, 46)
        Me.cbxFIOFoodStamps.Name = "cbxFIOFoodStamps"
        Me.cbxFIOFoodStamps.Size = New System.Drawing.Size(15, 14)
        Me.cbxFIOFoodStamps.TabIndex = 3
        Me.cbxFIOFoodStamps.UseVisualStyleBackColor = True
        '
        'txtNameFoodStamps
        '
        Me.txtNameFoodStamps.Location = New System.Drawing.Point(97, 46)
        Me.txtNameFoodStamps.MaxLength = 20
        Me.txtNameFoodStamps.Name = "txtNameFoodStamps"
        Me.txtNameFoodStamps.Size = New System.Drawing.Size(225, 20)
        Me.txtNameFoodStamps.TabIndex = 2
        Me.txtNameFoodStamps.Tag = "FoodStamps"
        '
        'lblIndividual
        '
        Me.lblIndividual.AutoSize = True
        Me.lblIndividual.Location = New System.Drawing.Point(322, 21)
        Me.lblIndividual.Name = "lblIndividual"
        Me.lblIndividual.Size = New System.Drawing.Size(94, 13)
        Me.lblIndividual.TabIndex = 2
        Me.lblIndividual.Text = "For Individual Only"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(97, 19)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        '
        'frmAdjunctiveEligibility
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.CancelButton = Me.btnCancel
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(534, 525)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpAdditionalOptions)
        Me.Controls.Add(Me.grpStandardOptions)
        Me.Controls.Add(Me.lblInstruc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdjunctiveEligibility"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAdjunctiveEligibility"
        Me.grpAdditionalOptions.ResumeLayout(False)
        CType(Me.dgvAdditionalOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStandardOptions.ResumeLayout(False)
        Me.grpStandardOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInstruc As System.Windows.Forms.Label
    Friend WithEvents grpStandardOptions As WIC.Windows.Common.GroupBox
    Friend WithEvents grpAdditionalOptions As WIC.Windows.Common.GroupBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblIndividual As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cbxFIOFoodStamps As System.Windows.Forms.CheckBox
    Friend WithEvents txtNameFoodStamps As System.Windows.Forms.TextBox
    Friend WithEvents cbxFIOFDPIR As System.Windows.Forms.CheckBox
    Friend WithEvents txtNameFDPIR As System.Windows.Forms.TextBox
    Friend WithEvents cbxFIOMedicaid As System.Windows.Forms.CheckBox
    Friend WithEvents txtNameMedicaid As System.Windows.Forms.TextBox
    Friend WithEvents cbxFIOTANF As System.Windows.Forms.CheckBox
    Friend WithEvents txtNameTANF As System.Windows.Forms.TextBox
    Friend WithEvents cbxFDPIR As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedicaid As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTANF As System.Windows.Forms.CheckBox
    Friend WithEvents cbxFoodStamps As System.Windows.Forms.CheckBox
    Friend WithEvents lblActive As System.Windows.Forms.Label
    Friend WithEvents lblFoodStamps As System.Windows.Forms.Label
    Friend WithEvents lblFDPIR As System.Windows.Forms.Label
    Friend WithEvents lblMedicaid As System.Windows.Forms.Label
    Friend WithEvents lblTANF As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dgvAdditionalOptions As WIC.Windows.Common.EditableDataGridView
End Class
