Partial Class frmPotentialDuplicateApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblApplicantNameText As System.Windows.Forms.Label
    Public WithEvents lblApplicantNameValue As System.Windows.Forms.Label
    Friend WithEvents btnOpenFolder As System.Windows.Forms.Button
    Friend WithEvents btnCompletePrescreening As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dgPotentialDuplicates As WIC.Windows.Common.DataGrid
    Friend WithEvents lblApplicantDOBText As System.Windows.Forms.Label
    Public WithEvents lblApplicantDOBValue As System.Windows.Forms.Label
    Friend WithEvents grpPotentialDuplicates As WIC.Windows.Common.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPotentialDuplicateApplicant))
        Me.lblApplicantNameText = New System.Windows.Forms.Label()
        Me.lblApplicantNameValue = New System.Windows.Forms.Label()
        Me.lblApplicantDOBText = New System.Windows.Forms.Label()
        Me.lblApplicantDOBValue = New System.Windows.Forms.Label()
        Me.grpPotentialDuplicates = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgPotentialDuplicates = New WIC.Windows.Common.DataGrid()
        Me.btnOpenFolder = New System.Windows.Forms.Button()
        Me.btnCompletePrescreening = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpPotentialDuplicates.SuspendLayout()
        CType(Me.dgPotentialDuplicates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblApplicantNameText
        '
        Me.lblApplicantNameText.Location = New System.Drawing.Point(8, 16)
        Me.lblApplicantNameText.Name = "lblApplicantNameText"
        Me.lblApplicantNameText.Size = New System.Drawing.Size(88, 23)
        Me.lblApplicantNameText.TabIndex = 0
        Me.lblApplicantNameText.Text = "Applicant Name"
        Me.lblApplicantNameText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApplicantNameValue
        '
        Me.lblApplicantNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblApplicantNameValue.Location = New System.Drawing.Point(108, 16)
        Me.lblApplicantNameValue.Name = "lblApplicantNameValue"
        Me.lblApplicantNameValue.Size = New System.Drawing.Size(388, 23)
        Me.lblApplicantNameValue.TabIndex = 1
        Me.lblApplicantNameValue.Text = "DOE, JANE"
        Me.lblApplicantNameValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApplicantDOBText
        '
        Me.lblApplicantDOBText.Location = New System.Drawing.Point(520, 16)
        Me.lblApplicantDOBText.Name = "lblApplicantDOBText"
        Me.lblApplicantDOBText.Size = New System.Drawing.Size(88, 23)
        Me.lblApplicantDOBText.TabIndex = 2
        Me.lblApplicantDOBText.Text = "Applicant DOB"
        Me.lblApplicantDOBText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblApplicantDOBValue
        '
        Me.lblApplicantDOBValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblApplicantDOBValue.Location = New System.Drawing.Point(620, 16)
        Me.lblApplicantDOBValue.Name = "lblApplicantDOBValue"
        Me.lblApplicantDOBValue.Size = New System.Drawing.Size(64, 23)
        Me.lblApplicantDOBValue.TabIndex = 3
        Me.lblApplicantDOBValue.Text = "02/12/1982"
        Me.lblApplicantDOBValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpPotentialDuplicates
        '
        Me.grpPotentialDuplicates.Controls.Add(Me.dgPotentialDuplicates)
        Me.grpPotentialDuplicates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPotentialDuplicates.Location = New System.Drawing.Point(8, 56)
        Me.grpPotentialDuplicates.Name = "grpPotentialDuplicates"
        Me.grpPotentialDuplicates.Size = New System.Drawing.Size(680, 248)
        Me.grpPotentialDuplicates.TabIndex = 4
        Me.grpPotentialDuplicates.TabStop = False
        Me.grpPotentialDuplicates.Tag = ""
        Me.grpPotentialDuplicates.Text = "Potential Duplicates"
        '
        'dgPotentialDuplicates
        '
        Me.dgPotentialDuplicates.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgPotentialDuplicates.CaptionVisible = False
        Me.dgPotentialDuplicates.DataMember = ""
        Me.dgPotentialDuplicates.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPotentialDuplicates.Location = New System.Drawing.Point(8, 16)
        Me.dgPotentialDuplicates.Mode = WIC.Windows.Common.SelectionMode.Browse
        Me.dgPotentialDuplicates.Name = "dgPotentialDuplicates"
        Me.dgPotentialDuplicates.Size = New System.Drawing.Size(664, 224)
        Me.dgPotentialDuplicates.TabIndex = 0
        Me.dgPotentialDuplicates.Tag = "PotentialDuplicates"
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenFolder.Location = New System.Drawing.Point(344, 336)
        Me.btnOpenFolder.Name = "btnOpenFolder"
        Me.btnOpenFolder.Size = New System.Drawing.Size(128, 23)
        Me.btnOpenFolder.TabIndex = 5
        Me.btnOpenFolder.Text = "&Open Existing Folder"
        '
        'btnCompletePrescreening
        '
        Me.btnCompletePrescreening.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCompletePrescreening.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCompletePrescreening.Location = New System.Drawing.Point(480, 336)
        Me.btnCompletePrescreening.Name = "btnCompletePrescreening"
        Me.btnCompletePrescreening.Size = New System.Drawing.Size(128, 23)
        Me.btnCompletePrescreening.TabIndex = 6
        Me.btnCompletePrescreening.Text = "&Complete Prescreening"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(616, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'frmPotentialDuplicateApplicant
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(704, 365)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCompletePrescreening)
        Me.Controls.Add(Me.btnOpenFolder)
        Me.Controls.Add(Me.grpPotentialDuplicates)
        Me.Controls.Add(Me.lblApplicantDOBValue)
        Me.Controls.Add(Me.lblApplicantDOBText)
        Me.Controls.Add(Me.lblApplicantNameValue)
        Me.Controls.Add(Me.lblApplicantNameText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic/Potential_Duplicate_Applicant_Participant_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPotentialDuplicateApplicant"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "PotentialDuplicateApplicant"
        Me.Text = FormTitle
        Me.grpPotentialDuplicates.ResumeLayout(False)
        CType(Me.dgPotentialDuplicates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
