Partial Public Class frmAdjustClassSchedules

#Region "Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'This call is required by the Windows Form Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents lblServiceSiteValue As System.Windows.Forms.Label
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents grpScheduledClasses As System.Windows.Forms.GroupBox
    Friend WithEvents dgScheduledClasses As WIC.Windows.Common.DataGrid
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpGrpEducation As System.Windows.Forms.GroupBox
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAdjustClassSchedules))
        Me.lblServiceSiteValue = New System.Windows.Forms.Label()
        Me.lblServiceSite = New System.Windows.Forms.Label()
        Me.grpScheduledClasses = New System.Windows.Forms.GroupBox()
        Me.dgScheduledClasses = New WIC.Windows.Common.DataGrid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpGrpEducation = New System.Windows.Forms.GroupBox()
        Me.cboResource = New System.Windows.Forms.ComboBox()
        Me.lblResource = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpScheduledClasses.SuspendLayout()
        CType(Me.dgScheduledClasses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGrpEducation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblServiceSiteValue
        '
        Me.lblServiceSiteValue.ForeColor = System.Drawing.Color.Navy
        Me.lblServiceSiteValue.Location = New System.Drawing.Point(40, 20)
        Me.lblServiceSiteValue.Name = "lblServiceSiteValue"
        Me.lblServiceSiteValue.Size = New System.Drawing.Size(172, 23)
        Me.lblServiceSiteValue.TabIndex = 0
        Me.lblServiceSiteValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(8, 20)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(32, 23)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpScheduledClasses
        '
        Me.grpScheduledClasses.Controls.Add(Me.dgScheduledClasses)
        Me.grpScheduledClasses.Controls.Add(Me.GroupBox1)
        Me.grpScheduledClasses.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpScheduledClasses.Location = New System.Drawing.Point(8, 68)
        Me.grpScheduledClasses.Name = "grpScheduledClasses"
        Me.grpScheduledClasses.Size = New System.Drawing.Size(416, 144)
        Me.grpScheduledClasses.TabIndex = 3
        Me.grpScheduledClasses.TabStop = False
        Me.grpScheduledClasses.Text = "Scheduled Group Education Classes"
        '
        'dgScheduledClasses
        '
        Me.dgScheduledClasses.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgScheduledClasses.CaptionVisible = False
        Me.dgScheduledClasses.DataMember = ""
        Me.dgScheduledClasses.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgScheduledClasses.Location = New System.Drawing.Point(8, 20)
        Me.dgScheduledClasses.Name = "dgScheduledClasses"
        Me.dgScheduledClasses.ReadOnly = True
        Me.dgScheduledClasses.Size = New System.Drawing.Size(400, 116)
        Me.dgScheduledClasses.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, -64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 64)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(184, 228)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit..."
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(104, 228)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add..."
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(266, 228)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(346, 228)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'grpGrpEducation
        '
        Me.grpGrpEducation.Controls.Add(Me.cboResource)
        Me.grpGrpEducation.Controls.Add(Me.lblResource)
        Me.grpGrpEducation.Controls.Add(Me.lblServiceSiteValue)
        Me.grpGrpEducation.Controls.Add(Me.lblServiceSite)
        Me.grpGrpEducation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpGrpEducation.Location = New System.Drawing.Point(8, 8)
        Me.grpGrpEducation.Name = "grpGrpEducation"
        Me.grpGrpEducation.Size = New System.Drawing.Size(416, 52)
        Me.grpGrpEducation.TabIndex = 0
        Me.grpGrpEducation.TabStop = False
        '
        'cboResource
        '
        Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResource.Location = New System.Drawing.Point(280, 20)
        Me.cboResource.Name = "cboResource"
        Me.cboResource.Size = New System.Drawing.Size(128, 21)
        Me.cboResource.TabIndex = 1
        '
        'lblResource
        '
        Me.lblResource.Location = New System.Drawing.Point(220, 20)
        Me.lblResource.Name = "lblResource"
        Me.lblResource.Size = New System.Drawing.Size(56, 23)
        Me.lblResource.TabIndex = 0
        Me.lblResource.Text = "Resource"
        Me.lblResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmAdjustClassSchedules
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(430, 260)
        Me.Controls.Add(Me.grpGrpEducation)
        Me.Controls.Add(Me.grpScheduledClasses)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb((CType(255, Byte)), (CType(128, Byte)), (CType(0, Byte)))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Adjust_Group_Education_Classes_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdjustClassSchedules"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpScheduledClasses.ResumeLayout(False)
        CType(Me.dgScheduledClasses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGrpEducation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
