<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateClassSchedule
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

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents nudDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTopic As System.Windows.Forms.Label
    Friend WithEvents lblSeats As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents umeSeats As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents cboTopic As System.Windows.Forms.ComboBox
    Friend WithEvents umeClassTime As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateClassSchedule))
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.cboTopic = New System.Windows.Forms.ComboBox
        Me.nudDuration = New System.Windows.Forms.NumericUpDown
        Me.lblTopic = New System.Windows.Forms.Label
        Me.lblSeats = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.umeSeats = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeClassTime = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(56, 156)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(140, 156)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.Location = New System.Drawing.Point(64, 112)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(156, 21)
        Me.cboLanguage.TabIndex = 5
        Me.cboLanguage.Tag = "Language"
        '
        'cboTopic
        '
        Me.cboTopic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTopic.Location = New System.Drawing.Point(64, 88)
        Me.cboTopic.Name = "cboTopic"
        Me.cboTopic.Size = New System.Drawing.Size(156, 21)
        Me.cboTopic.TabIndex = 4
        Me.cboTopic.Tag = "Topic"
        '
        'nudDuration
        '
        Me.nudDuration.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudDuration.Location = New System.Drawing.Point(64, 40)
        Me.nudDuration.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.nudDuration.Name = "nudDuration"
        Me.nudDuration.Size = New System.Drawing.Size(56, 20)
        Me.nudDuration.TabIndex = 2
        Me.nudDuration.Tag = "Duration"
        '
        'lblTopic
        '
        Me.lblTopic.Location = New System.Drawing.Point(4, 88)
        Me.lblTopic.Name = "lblTopic"
        Me.lblTopic.Size = New System.Drawing.Size(55, 20)
        Me.lblTopic.TabIndex = 11
        Me.lblTopic.Text = "Topic"
        Me.lblTopic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeats
        '
        Me.lblSeats.Location = New System.Drawing.Point(4, 64)
        Me.lblSeats.Name = "lblSeats"
        Me.lblSeats.Size = New System.Drawing.Size(55, 20)
        Me.lblSeats.TabIndex = 10
        Me.lblSeats.Text = "Seats"
        Me.lblSeats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Duration"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.Location = New System.Drawing.Point(4, 16)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(55, 20)
        Me.lblTime.TabIndex = 14
        Me.lblTime.Text = "Time"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLanguage
        '
        Me.lblLanguage.Location = New System.Drawing.Point(4, 112)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(55, 20)
        Me.lblLanguage.TabIndex = 13
        Me.lblLanguage.Text = "Language"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeSeats
        '
        Me.umeSeats.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeSeats.InputMask = "99"
        Me.umeSeats.Location = New System.Drawing.Point(64, 64)
        Me.umeSeats.Name = "umeSeats"
        Me.umeSeats.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeSeats.Size = New System.Drawing.Size(52, 20)
        Me.umeSeats.TabIndex = 3
        Me.umeSeats.Tag = "Seats"
        '
        'umeClassTime
        '
        Me.umeClassTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeClassTime.InputMask = "hh:mm tt"
        Me.umeClassTime.Location = New System.Drawing.Point(64, 16)
        Me.umeClassTime.Name = "umeClassTime"
        Me.umeClassTime.Size = New System.Drawing.Size(52, 20)
        Me.umeClassTime.TabIndex = 1
        Me.umeClassTime.Tag = "ClassTime"
        '
        'frmUpdateClassSchedule
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(226, 188)
        Me.Controls.Add(Me.umeClassTime)
        Me.Controls.Add(Me.umeSeats)
        Me.Controls.Add(Me.cboLanguage)
        Me.Controls.Add(Me.cboTopic)
        Me.Controls.Add(Me.nudDuration)
        Me.Controls.Add(Me.lblTopic)
        Me.Controls.Add(Me.lblSeats)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Group_Education_Class_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateClassSchedule"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Group Education Class"
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
