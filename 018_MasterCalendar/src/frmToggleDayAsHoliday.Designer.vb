Partial Public Class frmToggleDayAsHoliday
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

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkMarkDayAsHoliday As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplyToAgency As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmToggleDayAsHoliday))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.chkMarkDayAsHoliday = New System.Windows.Forms.CheckBox()
        Me.chkApplyToAgency = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(365, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(68, 23)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Description"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(284, 104)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(80, 44)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(360, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "Description"
        Me.txtDescription.Text = ""
        '
        'chkMarkDayAsHoliday
        '
        Me.chkMarkDayAsHoliday.Checked = True
        Me.chkMarkDayAsHoliday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMarkDayAsHoliday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMarkDayAsHoliday.Location = New System.Drawing.Point(80, 12)
        Me.chkMarkDayAsHoliday.Name = "chkMarkDayAsHoliday"
        Me.chkMarkDayAsHoliday.Size = New System.Drawing.Size(128, 24)
        Me.chkMarkDayAsHoliday.TabIndex = 1
        Me.chkMarkDayAsHoliday.Text = "Mark Day As Holiday"
        '
        'chkApplyToAgency
        '
        Me.chkApplyToAgency.Checked = True
        Me.chkApplyToAgency.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkApplyToAgency.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApplyToAgency.Location = New System.Drawing.Point(80, 72)
        Me.chkApplyToAgency.Name = "chkApplyToAgency"
        Me.chkApplyToAgency.Size = New System.Drawing.Size(116, 24)
        Me.chkApplyToAgency.TabIndex = 3
        Me.chkApplyToAgency.Text = "Apply to All Clinics"
        '
        'frmToggleDayAsHoliday
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(446, 136)
        Me.Controls.Add(Me.chkApplyToAgency)
        Me.Controls.Add(Me.chkMarkDayAsHoliday)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Toggle_Day_as_Holiday_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmToggleDayAsHoliday"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toggle Day As Holiday - December 25, 2003"
        Me.ResumeLayout(False)

    End Sub

End Class
