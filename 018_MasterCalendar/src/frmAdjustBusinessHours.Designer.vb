Partial Class frmAdjustBusinessHours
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

    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents grpEstablishedHours As System.Windows.Forms.GroupBox
    Friend WithEvents dgBusinessHours As WIC.Windows.Common.DataGrid
    Friend WithEvents lblClinicValue As System.Windows.Forms.Label
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdjustBusinessHours))
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.grpEstablishedHours = New System.Windows.Forms.GroupBox()
        Me.dgBusinessHours = New WIC.Windows.Common.DataGrid()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblClinicValue = New System.Windows.Forms.Label()
        Me.lblClinic = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpEstablishedHours.SuspendLayout()
        CType(Me.dgBusinessHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(102, 206)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit..."
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(22, 206)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add..."
        '
        'grpEstablishedHours
        '
        Me.grpEstablishedHours.Controls.Add(Me.dgBusinessHours)
        Me.grpEstablishedHours.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEstablishedHours.Location = New System.Drawing.Point(8, 44)
        Me.grpEstablishedHours.Name = "grpEstablishedHours"
        Me.grpEstablishedHours.Size = New System.Drawing.Size(332, 148)
        Me.grpEstablishedHours.TabIndex = 1
        Me.grpEstablishedHours.TabStop = False
        Me.grpEstablishedHours.Text = "Established Business Hours"
        '
        'dgBusinessHours
        '
        Me.dgBusinessHours.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgBusinessHours.CaptionVisible = False
        Me.dgBusinessHours.DataMember = ""
        Me.dgBusinessHours.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgBusinessHours.Location = New System.Drawing.Point(8, 20)
        Me.dgBusinessHours.Name = "dgBusinessHours"
        Me.dgBusinessHours.ReadOnly = True
        Me.dgBusinessHours.Size = New System.Drawing.Size(316, 120)
        Me.dgBusinessHours.TabIndex = 2
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(184, 206)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(264, 206)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'lblClinicValue
        '
        Me.lblClinicValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblClinicValue.Location = New System.Drawing.Point(52, 12)
        Me.lblClinicValue.Name = "lblClinicValue"
        Me.lblClinicValue.Size = New System.Drawing.Size(288, 23)
        Me.lblClinicValue.TabIndex = 0
        Me.lblClinicValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClinic
        '
        Me.lblClinic.Location = New System.Drawing.Point(16, 12)
        Me.lblClinic.Name = "lblClinic"
        Me.lblClinic.Size = New System.Drawing.Size(32, 23)
        Me.lblClinic.TabIndex = 0
        Me.lblClinic.Text = "Clinic"
        Me.lblClinic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAdjustBusinessHours
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(346, 240)
        Me.Controls.Add(Me.lblClinicValue)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.grpEstablishedHours)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Adjust_Business_Hours_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdjustBusinessHours"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adjust Business Hours - November 11, 2003"
        Me.grpEstablishedHours.ResumeLayout(False)
        CType(Me.dgBusinessHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
