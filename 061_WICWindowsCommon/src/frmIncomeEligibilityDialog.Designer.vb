Partial Class frmIncomeEligibilityDialog
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents cboWicStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblWicStatus As System.Windows.Forms.Label
    Friend WithEvents lblRaceEthnicity As System.Windows.Forms.Label
    Friend WithEvents cboRaceEthnicity As System.Windows.Forms.ComboBox
    Friend WithEvents lblProofOfIncome As System.Windows.Forms.Label
    Friend WithEvents cboProofOfIncome As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmIncomeEligibilityDialog))
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.lblAgency = New System.Windows.Forms.Label
        Me.cboClinic = New System.Windows.Forms.ComboBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.cboWicStatus = New System.Windows.Forms.ComboBox
        Me.lblWicStatus = New System.Windows.Forms.Label
        Me.cboRaceEthnicity = New System.Windows.Forms.ComboBox
        Me.lblRaceEthnicity = New System.Windows.Forms.Label
        Me.cboProofOfIncome = New System.Windows.Forms.ComboBox
        Me.lblProofOfIncome = New System.Windows.Forms.Label
        Me.GroupBox1 = New GroupBox(Me.components)
        Me.GroupBox2 = New GroupBox(Me.components)
        Me.pnlOKCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 156)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.Size = New System.Drawing.Size(416, 80)
        Me.CtlReportDestination.TabIndex = 10
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 236)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.Size = New System.Drawing.Size(416, 64)
        Me.pnlOKCancel.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 12
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 11
        '
        'CtlNoticeType
        '
        Me.CtlNoticeType.Name = "CtlNoticeType"
        Me.CtlNoticeType.TabIndex = 13
        '
        'cboAgency
        '
        Me.cboAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAgency.Location = New System.Drawing.Point(94, 10)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(314, 21)
        Me.cboAgency.TabIndex = 1
        Me.cboAgency.Tag = "Agency"
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(5, 10)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(81, 21)
        Me.lblAgency.TabIndex = 0
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboClinic
        '
        Me.cboClinic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClinic.Enabled = False
        Me.cboClinic.Location = New System.Drawing.Point(94, 40)
        Me.cboClinic.Name = "cboClinic"
        Me.cboClinic.Size = New System.Drawing.Size(314, 21)
        Me.cboClinic.TabIndex = 3
        Me.cboClinic.Tag = "Clinic"
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(5, 40)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(81, 21)
        Me.lblClinic.TabIndex = 2
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboWicStatus
        '
        Me.cboWicStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWicStatus.Location = New System.Drawing.Point(94, 70)
        Me.cboWicStatus.Name = "cboWicStatus"
        Me.cboWicStatus.Size = New System.Drawing.Size(314, 21)
        Me.cboWicStatus.TabIndex = 5
        Me.cboWicStatus.Tag = "WicStatus"
        '
        'lblWicStatus
        '
        Me.lblWicStatus.Location = New System.Drawing.Point(5, 70)
        Me.lblWicStatus.Name = "lblWicStatus"
        Me.lblWicStatus.Size = New System.Drawing.Size(81, 21)
        Me.lblWicStatus.TabIndex = 4
        Me.lblWicStatus.Text = "WIC Status"
        Me.lblWicStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRaceEthnicity
        '
        Me.cboRaceEthnicity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRaceEthnicity.DropDownWidth = 620
        Me.cboRaceEthnicity.Location = New System.Drawing.Point(94, 100)
        Me.cboRaceEthnicity.Name = "cboRaceEthnicity"
        Me.cboRaceEthnicity.Size = New System.Drawing.Size(314, 21)
        Me.cboRaceEthnicity.TabIndex = 7
        Me.cboRaceEthnicity.Tag = "RaceEthnicity"
        '
        'lblRaceEthnicity
        '
        Me.lblRaceEthnicity.Location = New System.Drawing.Point(5, 100)
        Me.lblRaceEthnicity.Name = "lblRaceEthnicity"
        Me.lblRaceEthnicity.Size = New System.Drawing.Size(81, 21)
        Me.lblRaceEthnicity.TabIndex = 6
        Me.lblRaceEthnicity.Text = "Race/Ethnicity"
        Me.lblRaceEthnicity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboProofOfIncome
        '
        Me.cboProofOfIncome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProofOfIncome.Location = New System.Drawing.Point(94, 130)
        Me.cboProofOfIncome.Name = "cboProofOfIncome"
        Me.cboProofOfIncome.Size = New System.Drawing.Size(314, 21)
        Me.cboProofOfIncome.TabIndex = 9
        Me.cboProofOfIncome.Tag = "proofOfIncome"
        '
        'lblProofOfIncome
        '
        Me.lblProofOfIncome.Location = New System.Drawing.Point(5, 130)
        Me.lblProofOfIncome.Name = "lblProofOfIncome"
        Me.lblProofOfIncome.Size = New System.Drawing.Size(88, 21)
        Me.lblProofOfIncome.TabIndex = 8
        Me.lblProofOfIncome.Text = "Proof of Income"
        Me.lblProofOfIncome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(388, 68)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Report Destination"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'frmIncomeEligibilityDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 300)
        Me.Controls.Add(Me.cboProofOfIncome)
        Me.Controls.Add(Me.lblProofOfIncome)
        Me.Controls.Add(Me.cboRaceEthnicity)
        Me.Controls.Add(Me.lblRaceEthnicity)
        Me.Controls.Add(Me.cboWicStatus)
        Me.Controls.Add(Me.lblWicStatus)
        Me.Controls.Add(Me.cboClinic)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.cboAgency)
        Me.Controls.Add(Me.lblAgency)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmIncomeEligibilityDialog"
        Me.ShowNoticeType = True
        Me.ShowReportDestination = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Controls.SetChildIndex(Me.lblAgency, 0)
        Me.Controls.SetChildIndex(Me.cboAgency, 0)
        Me.Controls.SetChildIndex(Me.lblClinic, 0)
        Me.Controls.SetChildIndex(Me.cboClinic, 0)
        Me.Controls.SetChildIndex(Me.lblWicStatus, 0)
        Me.Controls.SetChildIndex(Me.cboWicStatus, 0)
        Me.Controls.SetChildIndex(Me.lblRaceEthnicity, 0)
        Me.Controls.SetChildIndex(Me.cboRaceEthnicity, 0)
        Me.Controls.SetChildIndex(Me.lblProofOfIncome, 0)
        Me.Controls.SetChildIndex(Me.cboProofOfIncome, 0)
        Me.Controls.SetChildIndex(Me.pnlOKCancel, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestination, 0)
        Me.pnlOKCancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
