Partial Class frmSelectRaceEthnicity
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
    Friend WithEvents radYesHispanicLatino As System.Windows.Forms.RadioButton
    Friend WithEvents radNoHispanicLatino As System.Windows.Forms.RadioButton
    Friend WithEvents chkAmericanIndianOrAlaskanNative As System.Windows.Forms.CheckBox
    Friend WithEvents chkAsian As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlackOrAfricanAmerican As System.Windows.Forms.CheckBox
    Friend WithEvents chkNativeHawaiianOrOtherPacificIslander As System.Windows.Forms.CheckBox
    Friend WithEvents chkWhite As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTribe As System.Windows.Forms.ComboBox
    Friend WithEvents grpEthnicity As WIC.Windows.Common.GroupBox
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpRace As WIC.Windows.Common.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpEthnicity = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radYesHispanicLatino = New System.Windows.Forms.RadioButton
        Me.radNoHispanicLatino = New System.Windows.Forms.RadioButton
        Me.grpRace = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkWhite = New System.Windows.Forms.CheckBox
        Me.chkNativeHawaiianOrOtherPacificIslander = New System.Windows.Forms.CheckBox
        Me.chkBlackOrAfricanAmerican = New System.Windows.Forms.CheckBox
        Me.chkAsian = New System.Windows.Forms.CheckBox
        Me.chkAmericanIndianOrAlaskanNative = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTribe = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpEthnicity.SuspendLayout()
        Me.grpRace.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpEthnicity
        '
        Me.grpEthnicity.Controls.Add(Me.radYesHispanicLatino)
        Me.grpEthnicity.Controls.Add(Me.radNoHispanicLatino)
        Me.grpEthnicity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpEthnicity.Location = New System.Drawing.Point(8, 4)
        Me.grpEthnicity.Name = "grpEthnicity"
        Me.grpEthnicity.Size = New System.Drawing.Size(264, 68)
        Me.grpEthnicity.TabIndex = 0
        Me.grpEthnicity.TabStop = False
        Me.grpEthnicity.Tag = "Ethnicity"
        Me.grpEthnicity.Text = "Ethnicity"
        '
        'radYesHispanicLatino
        '
        Me.radYesHispanicLatino.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radYesHispanicLatino.Location = New System.Drawing.Point(12, 36)
        Me.radYesHispanicLatino.Name = "radYesHispanicLatino"
        Me.radYesHispanicLatino.Size = New System.Drawing.Size(148, 24)
        Me.radYesHispanicLatino.TabIndex = 1
        Me.radYesHispanicLatino.Text = "Yes, Hispanic or Latino"
        '
        'radNoHispanicLatino
        '
        Me.radNoHispanicLatino.Checked = True
        Me.radNoHispanicLatino.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radNoHispanicLatino.Location = New System.Drawing.Point(12, 16)
        Me.radNoHispanicLatino.Name = "radNoHispanicLatino"
        Me.radNoHispanicLatino.Size = New System.Drawing.Size(148, 24)
        Me.radNoHispanicLatino.TabIndex = 0
        Me.radNoHispanicLatino.TabStop = True
        Me.radNoHispanicLatino.Text = "No, Not Hispanic or Latino"
        '
        'grpRace
        '
        Me.grpRace.Controls.Add(Me.chkWhite)
        Me.grpRace.Controls.Add(Me.chkNativeHawaiianOrOtherPacificIslander)
        Me.grpRace.Controls.Add(Me.chkBlackOrAfricanAmerican)
        Me.grpRace.Controls.Add(Me.chkAsian)
        Me.grpRace.Controls.Add(Me.chkAmericanIndianOrAlaskanNative)
        Me.grpRace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRace.Location = New System.Drawing.Point(8, 128)
        Me.grpRace.Name = "grpRace"
        Me.grpRace.Size = New System.Drawing.Size(264, 136)
        Me.grpRace.TabIndex = 3
        Me.grpRace.TabStop = False
        Me.grpRace.Tag = "Race"
        Me.grpRace.Text = "Race"
        '
        'chkWhite
        '
        Me.chkWhite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWhite.Location = New System.Drawing.Point(12, 100)
        Me.chkWhite.Name = "chkWhite"
        Me.chkWhite.Size = New System.Drawing.Size(232, 24)
        Me.chkWhite.TabIndex = 4
        Me.chkWhite.Text = "White"
        '
        'chkNativeHawaiianOrOtherPacificIslander
        '
        Me.chkNativeHawaiianOrOtherPacificIslander.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNativeHawaiianOrOtherPacificIslander.Location = New System.Drawing.Point(12, 80)
        Me.chkNativeHawaiianOrOtherPacificIslander.Name = "chkNativeHawaiianOrOtherPacificIslander"
        Me.chkNativeHawaiianOrOtherPacificIslander.Size = New System.Drawing.Size(232, 24)
        Me.chkNativeHawaiianOrOtherPacificIslander.TabIndex = 3
        Me.chkNativeHawaiianOrOtherPacificIslander.Text = "Native Hawaiian or Other Pacific Islander"
        '
        'chkBlackOrAfricanAmerican
        '
        Me.chkBlackOrAfricanAmerican.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBlackOrAfricanAmerican.Location = New System.Drawing.Point(12, 60)
        Me.chkBlackOrAfricanAmerican.Name = "chkBlackOrAfricanAmerican"
        Me.chkBlackOrAfricanAmerican.Size = New System.Drawing.Size(232, 24)
        Me.chkBlackOrAfricanAmerican.TabIndex = 2
        Me.chkBlackOrAfricanAmerican.Text = "Black or African American"
        '
        'chkAsian
        '
        Me.chkAsian.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAsian.Location = New System.Drawing.Point(12, 40)
        Me.chkAsian.Name = "chkAsian"
        Me.chkAsian.Size = New System.Drawing.Size(232, 24)
        Me.chkAsian.TabIndex = 1
        Me.chkAsian.Text = "Asian"
        '
        'chkAmericanIndianOrAlaskanNative
        '
        Me.chkAmericanIndianOrAlaskanNative.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAmericanIndianOrAlaskanNative.Location = New System.Drawing.Point(12, 20)
        Me.chkAmericanIndianOrAlaskanNative.Name = "chkAmericanIndianOrAlaskanNative"
        Me.chkAmericanIndianOrAlaskanNative.Size = New System.Drawing.Size(232, 24)
        Me.chkAmericanIndianOrAlaskanNative.TabIndex = 0
        Me.chkAmericanIndianOrAlaskanNative.Text = "American Indian or Alaskan Native"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(196, 272)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(108, 272)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Tribe"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTribe
        '
        Me.cboTribe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTribe.Location = New System.Drawing.Point(52, 88)
        Me.cboTribe.Name = "cboTribe"
        Me.cboTribe.Size = New System.Drawing.Size(220, 21)
        Me.cboTribe.TabIndex = 1
        Me.cboTribe.Tag = "Tribe"
        '
        'frmSelectRaceEthnicity
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(280, 302)
        Me.Controls.Add(Me.cboTribe)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpEthnicity)
        Me.Controls.Add(Me.grpRace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectRaceEthnicity"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Race/Ethnicity"
        Me.grpEthnicity.ResumeLayout(False)
        Me.grpRace.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
