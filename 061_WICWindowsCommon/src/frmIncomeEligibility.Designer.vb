<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIncomeEligibility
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
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.radAll = New System.Windows.Forms.RadioButton
        Me.radState = New System.Windows.Forms.RadioButton
        Me.radAgency = New System.Windows.Forms.RadioButton
        Me.radClinic = New System.Windows.Forms.RadioButton
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.cboWicStatus = New System.Windows.Forms.ComboBox
        Me.cboRace = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblClinic = New System.Windows.Forms.Label
        Me.lblWicStatus = New System.Windows.Forms.Label
        Me.lblRace = New System.Windows.Forms.Label
        Me.lblIncome = New System.Windows.Forms.Label
        Me.cboIncomeProof = New System.Windows.Forms.ComboBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radNotHispanic = New System.Windows.Forms.RadioButton
        Me.radHispanic = New System.Windows.Forms.RadioButton
        Me.ChkAllEthnicity = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CtlReportDestination1 = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpReportBy.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.radAll)
        Me.grpReportBy.Controls.Add(Me.radState)
        Me.grpReportBy.Controls.Add(Me.radAgency)
        Me.grpReportBy.Controls.Add(Me.radClinic)
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(37, 12)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(389, 43)
        Me.grpReportBy.TabIndex = 0
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report by"
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Location = New System.Drawing.Point(314, 19)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(36, 17)
        Me.radAll.TabIndex = 3
        Me.radAll.TabStop = True
        Me.radAll.Text = "All"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'radState
        '
        Me.radState.AutoSize = True
        Me.radState.Location = New System.Drawing.Point(231, 19)
        Me.radState.Name = "radState"
        Me.radState.Size = New System.Drawing.Size(50, 17)
        Me.radState.TabIndex = 2
        Me.radState.TabStop = True
        Me.radState.Text = "State"
        Me.radState.UseVisualStyleBackColor = True
        '
        'radAgency
        '
        Me.radAgency.AutoSize = True
        Me.radAgency.Location = New System.Drawing.Point(110, 19)
        Me.radAgency.Name = "radAgency"
        Me.radAgency.Size = New System.Drawing.Size(61, 17)
        Me.radAgency.TabIndex = 1
        Me.radAgency.TabStop = True
        Me.radAgency.Text = "Agency"
        Me.radAgency.UseVisualStyleBackColor = True
        '
        'radClinic
        '
        Me.radClinic.AutoSize = True
        Me.radClinic.Location = New System.Drawing.Point(17, 19)
        Me.radClinic.Name = "radClinic"
        Me.radClinic.Size = New System.Drawing.Size(50, 17)
        Me.radClinic.TabIndex = 0
        Me.radClinic.TabStop = True
        Me.radClinic.Text = "Clinic"
        Me.radClinic.UseVisualStyleBackColor = True
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Location = New System.Drawing.Point(92, 70)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(334, 21)
        Me.cboAgency.TabIndex = 3
        Me.cboAgency.Tag = "Agency"
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.FormattingEnabled = True
        Me.cboClinic.Location = New System.Drawing.Point(92, 100)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(334, 21)
        Me.cboClinic.TabIndex = 5
        Me.cboClinic.Tag = "Clinic"
        '
        'cboWicStatus
        '
        Me.cboWicStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicStatus.FormattingEnabled = True
        Me.cboWicStatus.Location = New System.Drawing.Point(92, 131)
        Me.cboWicStatus.Name = "cboWicStatus"
        Me.cboWicStatus.Size = New System.Drawing.Size(334, 21)
        Me.cboWicStatus.TabIndex = 7
        Me.cboWicStatus.Tag = "WicStatus"
        '
        'cboRace
        '
        Me.cboRace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRace.Enabled = False
        Me.cboRace.FormattingEnabled = True
        Me.cboRace.Location = New System.Drawing.Point(57, 93)
        Me.cboRace.Name = "cboRace"
        Me.cboRace.Size = New System.Drawing.Size(334, 21)
        Me.cboRace.TabIndex = 3
        Me.cboRace.Tag = "Race/Enthnicity"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Agency"
        '
        'lblClinic
        '
        Me.lblClinic.AutoSize = True
        Me.lblClinic.Location = New System.Drawing.Point(56, 108)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(32, 13)
        Me.lblClinic.TabIndex = 4
        Me.lblClinic.Text = "Clinic"
        '
        'lblWicStatus
        '
        Me.lblWicStatus.AutoSize = True
        Me.lblWicStatus.Location = New System.Drawing.Point(27, 139)
        Me.lblWicStatus.Name = "lblWicStatus"
        Me.lblWicStatus.Size = New System.Drawing.Size(61, 13)
        Me.lblWicStatus.TabIndex = 6
        Me.lblWicStatus.Text = "WIC Status"
        '
        'lblRace
        '
        Me.lblRace.AutoSize = True
        Me.lblRace.Location = New System.Drawing.Point(18, 96)
        Me.lblRace.Name = "lblRace"
        Me.lblRace.Size = New System.Drawing.Size(33, 13)
        Me.lblRace.TabIndex = 2
        Me.lblRace.Text = "Race"
        '
        'lblIncome
        '
        Me.lblIncome.AutoSize = True
        Me.lblIncome.Location = New System.Drawing.Point(6, 305)
        Me.lblIncome.Name = "lblIncome"
        Me.lblIncome.Size = New System.Drawing.Size(82, 13)
        Me.lblIncome.TabIndex = 9
        Me.lblIncome.Tag = "Proof of Income"
        Me.lblIncome.Text = "Proof of Income"
        '
        'cboIncomeProof
        '
        Me.cboIncomeProof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIncomeProof.FormattingEnabled = True
        Me.cboIncomeProof.Location = New System.Drawing.Point(92, 302)
        Me.cboIncomeProof.Name = "cboIncomeProof"
        Me.cboIncomeProof.Size = New System.Drawing.Size(334, 21)
        Me.cboIncomeProof.TabIndex = 10
        Me.cboIncomeProof.Tag = "Proof of Income"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(226, 395)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 12
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(351, 395)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radNotHispanic)
        Me.GroupBox1.Controls.Add(Me.radHispanic)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(383, 47)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ethnicity"
        '
        'radNotHispanic
        '
        Me.radNotHispanic.AutoSize = True
        Me.radNotHispanic.Enabled = False
        Me.radNotHispanic.Location = New System.Drawing.Point(207, 19)
        Me.radNotHispanic.Name = "radNotHispanic"
        Me.radNotHispanic.Size = New System.Drawing.Size(130, 17)
        Me.radNotHispanic.TabIndex = 1
        Me.radNotHispanic.TabStop = True
        Me.radNotHispanic.Text = "Not Hispanic or Latino"
        Me.radNotHispanic.UseVisualStyleBackColor = True
        '
        'radHispanic
        '
        Me.radHispanic.AutoSize = True
        Me.radHispanic.Enabled = False
        Me.radHispanic.Location = New System.Drawing.Point(49, 19)
        Me.radHispanic.Name = "radHispanic"
        Me.radHispanic.Size = New System.Drawing.Size(110, 17)
        Me.radHispanic.TabIndex = 0
        Me.radHispanic.TabStop = True
        Me.radHispanic.Text = "Hispanic or Latino"
        Me.radHispanic.UseVisualStyleBackColor = True
        '
        'ChkAllEthnicity
        '
        Me.ChkAllEthnicity.AutoSize = True
        Me.ChkAllEthnicity.Checked = True
        Me.ChkAllEthnicity.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAllEthnicity.Location = New System.Drawing.Point(15, 17)
        Me.ChkAllEthnicity.Name = "ChkAllEthnicity"
        Me.ChkAllEthnicity.Size = New System.Drawing.Size(37, 17)
        Me.ChkAllEthnicity.TabIndex = 0
        Me.ChkAllEthnicity.Text = "All"
        Me.ChkAllEthnicity.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkAllEthnicity)
        Me.GroupBox2.Controls.Add(Me.lblRace)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.cboRace)
        Me.GroupBox2.Location = New System.Drawing.Point(22, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(404, 128)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Race/Ethnicity"
        '
        'CtlReportDestination1
        '
        Me.CtlReportDestination1.Location = New System.Drawing.Point(22, 330)
        Me.CtlReportDestination1.Name = "CtlReportDestination1"
        Me.CtlReportDestination1.OutputDestination = Wic.Reporting.OutputDestination.NotSet
        Me.CtlReportDestination1.Size = New System.Drawing.Size(404, 60)
        Me.CtlReportDestination1.TabIndex = 11
        '
        'frmIncomeEligibility
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(435, 428)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.CtlReportDestination1)
        Me.Controls.Add(Me.cboIncomeProof)
        Me.Controls.Add(Me.lblIncome)
        Me.Controls.Add(Me.lblWicStatus)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboWicStatus)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.grpReportBy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Name = "frmIncomeEligibility"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Income Eligibility Report"
        Me.grpReportBy.ResumeLayout(False)
        Me.grpReportBy.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents radState As System.Windows.Forms.RadioButton
    Friend WithEvents radAgency As System.Windows.Forms.RadioButton
    Friend WithEvents radClinic As System.Windows.Forms.RadioButton
    Friend WithEvents radAll As System.Windows.Forms.RadioButton
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboWicStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboRace As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents lblWicStatus As System.Windows.Forms.Label
    Friend WithEvents lblRace As System.Windows.Forms.Label
    Friend WithEvents lblIncome As System.Windows.Forms.Label
    Friend WithEvents cboIncomeProof As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents CtlReportDestination1 As ctlReportDestination
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radNotHispanic As System.Windows.Forms.RadioButton
    Friend WithEvents radHispanic As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAllEthnicity As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
