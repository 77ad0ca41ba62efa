<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddHeightWeight
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpMeasurements = New WIC.Windows.Common.GroupBox(Me.components)
        Me.cboMeasurementSource = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.uccMeasurementDate = New WIC.Windows.Common.CalendarControl
        Me.cboPossibleMeasurementIncorrectReason = New System.Windows.Forms.ComboBox
        Me.lblAgeValue = New System.Windows.Forms.Label
        Me.lblAgeAtMeasurement = New System.Windows.Forms.Label
        Me.lblPossibleIncorrectReason = New System.Windows.Forms.Label
        Me.lblMeasurementDate = New System.Windows.Forms.Label
        Me.grpWeight = New WIC.Windows.Common.GroupBox(Me.components)
        Me.nupOunces = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umePounds = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblBodyMassIndexValue = New System.Windows.Forms.Label
        Me.lblBodyMassIndex = New System.Windows.Forms.Label
        Me.lblPounds = New System.Windows.Forms.Label
        Me.lblOunces = New System.Windows.Forms.Label
        Me.grpHeight = New WIC.Windows.Common.GroupBox(Me.components)
        Me.nupEighths = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeInches = New WIC.Windows.Common.UltraMaskedEditControl
        Me.grpMeasurementPosition = New WIC.Windows.Common.GroupBox(Me.components)
        Me.radPositionStanding = New System.Windows.Forms.RadioButton
        Me.radPositionRecumbent = New System.Windows.Forms.RadioButton
        Me.lblInches = New System.Windows.Forms.Label
        Me.lblEights = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkDoNotPlot = New System.Windows.Forms.CheckBox
        Me.grpMeasurements.SuspendLayout()
        CType(Me.uccMeasurementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWeight.SuspendLayout()
        Me.grpHeight.SuspendLayout()
        Me.grpMeasurementPosition.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMeasurements
        '
        Me.grpMeasurements.Controls.Add(Me.chkDoNotPlot)
        Me.grpMeasurements.Controls.Add(Me.cboMeasurementSource)
        Me.grpMeasurements.Controls.Add(Me.Label1)
        Me.grpMeasurements.Controls.Add(Me.uccMeasurementDate)
        Me.grpMeasurements.Controls.Add(Me.cboPossibleMeasurementIncorrectReason)
        Me.grpMeasurements.Controls.Add(Me.lblAgeValue)
        Me.grpMeasurements.Controls.Add(Me.lblAgeAtMeasurement)
        Me.grpMeasurements.Controls.Add(Me.lblPossibleIncorrectReason)
        Me.grpMeasurements.Controls.Add(Me.lblMeasurementDate)
        Me.grpMeasurements.Controls.Add(Me.grpWeight)
        Me.grpMeasurements.Controls.Add(Me.grpHeight)
        Me.grpMeasurements.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMeasurements.Location = New System.Drawing.Point(8, 8)
        Me.grpMeasurements.Name = "grpMeasurements"
        Me.grpMeasurements.Size = New System.Drawing.Size(488, 260)
        Me.grpMeasurements.TabIndex = 0
        Me.grpMeasurements.TabStop = False
        Me.grpMeasurements.Text = "Measurements"
        '
        'cboMeasurementSource
        '
        Me.cboMeasurementSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMeasurementSource.Location = New System.Drawing.Point(240, 227)
        Me.cboMeasurementSource.Name = "cboMeasurementSource"
        Me.cboMeasurementSource.Size = New System.Drawing.Size(232, 21)
        Me.cboMeasurementSource.TabIndex = 8
        Me.cboMeasurementSource.Tag = "IncorrectReason"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 227)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Measurement Source"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccMeasurementDate
        '
        Me.uccMeasurementDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccMeasurementDate.DateButtons.Add(DateButton1)
        Me.uccMeasurementDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccMeasurementDate.Location = New System.Drawing.Point(120, 24)
        Me.uccMeasurementDate.Name = "uccMeasurementDate"
        Me.uccMeasurementDate.NonAutoSizeHeight = 21
        Me.uccMeasurementDate.Size = New System.Drawing.Size(88, 21)
        Me.uccMeasurementDate.TabIndex = 1
        Me.uccMeasurementDate.Tag = "MeasurementDate"
        Me.uccMeasurementDate.Value = ""
        '
        'cboPossibleMeasurementIncorrectReason
        '
        Me.cboPossibleMeasurementIncorrectReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPossibleMeasurementIncorrectReason.Location = New System.Drawing.Point(240, 200)
        Me.cboPossibleMeasurementIncorrectReason.Name = "cboPossibleMeasurementIncorrectReason"
        Me.cboPossibleMeasurementIncorrectReason.Size = New System.Drawing.Size(232, 21)
        Me.cboPossibleMeasurementIncorrectReason.TabIndex = 6
        Me.cboPossibleMeasurementIncorrectReason.Tag = "IncorrectReason"
        '
        'lblAgeValue
        '
        Me.lblAgeValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblAgeValue.Location = New System.Drawing.Point(136, 56)
        Me.lblAgeValue.Name = "lblAgeValue"
        Me.lblAgeValue.Size = New System.Drawing.Size(296, 23)
        Me.lblAgeValue.TabIndex = 3
        Me.lblAgeValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAgeAtMeasurement
        '
        Me.lblAgeAtMeasurement.Location = New System.Drawing.Point(16, 56)
        Me.lblAgeAtMeasurement.Name = "lblAgeAtMeasurement"
        Me.lblAgeAtMeasurement.Size = New System.Drawing.Size(120, 23)
        Me.lblAgeAtMeasurement.TabIndex = 2
        Me.lblAgeAtMeasurement.Text = "Age at Measurement"
        Me.lblAgeAtMeasurement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPossibleIncorrectReason
        '
        Me.lblPossibleIncorrectReason.Location = New System.Drawing.Point(16, 200)
        Me.lblPossibleIncorrectReason.Name = "lblPossibleIncorrectReason"
        Me.lblPossibleIncorrectReason.Size = New System.Drawing.Size(216, 23)
        Me.lblPossibleIncorrectReason.TabIndex = 5
        Me.lblPossibleIncorrectReason.Text = "Possible Incorrect Measurement Reason"
        Me.lblPossibleIncorrectReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMeasurementDate
        '
        Me.lblMeasurementDate.Location = New System.Drawing.Point(16, 24)
        Me.lblMeasurementDate.Name = "lblMeasurementDate"
        Me.lblMeasurementDate.Size = New System.Drawing.Size(100, 23)
        Me.lblMeasurementDate.TabIndex = 0
        Me.lblMeasurementDate.Text = "Measurement Date"
        Me.lblMeasurementDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpWeight
        '
        Me.grpWeight.Controls.Add(Me.nupOunces)
        Me.grpWeight.Controls.Add(Me.umePounds)
        Me.grpWeight.Controls.Add(Me.lblBodyMassIndexValue)
        Me.grpWeight.Controls.Add(Me.lblBodyMassIndex)
        Me.grpWeight.Controls.Add(Me.lblPounds)
        Me.grpWeight.Controls.Add(Me.lblOunces)
        Me.grpWeight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpWeight.Location = New System.Drawing.Point(240, 88)
        Me.grpWeight.Name = "grpWeight"
        Me.grpWeight.Size = New System.Drawing.Size(232, 104)
        Me.grpWeight.TabIndex = 4
        Me.grpWeight.TabStop = False
        Me.grpWeight.Text = "Weight"
        '
        'nupOunces
        '
        Me.nupOunces.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.nupOunces.InputMask = "nn"
        Me.nupOunces.Location = New System.Drawing.Point(172, 16)
        Me.nupOunces.MaxValue = 15
        Me.nupOunces.MinValue = 0
        Me.nupOunces.Name = "nupOunces"
        Me.nupOunces.PromptChar = " "c
        Me.nupOunces.Size = New System.Drawing.Size(48, 20)
        Me.nupOunces.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.nupOunces.TabIndex = 3
        Me.nupOunces.Tag = "Ounces"
        '
        'umePounds
        '
        Me.umePounds.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umePounds.InputMask = "999"
        Me.umePounds.Location = New System.Drawing.Point(64, 16)
        Me.umePounds.Name = "umePounds"
        Me.umePounds.PromptChar = " "c
        Me.umePounds.Size = New System.Drawing.Size(36, 20)
        Me.umePounds.TabIndex = 1
        Me.umePounds.Tag = "Pounds"
        '
        'lblBodyMassIndexValue
        '
        Me.lblBodyMassIndexValue.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblBodyMassIndexValue.Location = New System.Drawing.Point(120, 56)
        Me.lblBodyMassIndexValue.Name = "lblBodyMassIndexValue"
        Me.lblBodyMassIndexValue.Size = New System.Drawing.Size(104, 23)
        Me.lblBodyMassIndexValue.TabIndex = 5
        Me.lblBodyMassIndexValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBodyMassIndex
        '
        Me.lblBodyMassIndex.Location = New System.Drawing.Point(8, 56)
        Me.lblBodyMassIndex.Name = "lblBodyMassIndex"
        Me.lblBodyMassIndex.Size = New System.Drawing.Size(96, 23)
        Me.lblBodyMassIndex.TabIndex = 4
        Me.lblBodyMassIndex.Text = "Body Mass Index"
        Me.lblBodyMassIndex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPounds
        '
        Me.lblPounds.Location = New System.Drawing.Point(12, 16)
        Me.lblPounds.Name = "lblPounds"
        Me.lblPounds.Size = New System.Drawing.Size(48, 23)
        Me.lblPounds.TabIndex = 0
        Me.lblPounds.Text = "Pounds"
        Me.lblPounds.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOunces
        '
        Me.lblOunces.Location = New System.Drawing.Point(124, 16)
        Me.lblOunces.Name = "lblOunces"
        Me.lblOunces.Size = New System.Drawing.Size(48, 23)
        Me.lblOunces.TabIndex = 2
        Me.lblOunces.Text = "Ounces"
        Me.lblOunces.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHeight
        '
        Me.grpHeight.Controls.Add(Me.nupEighths)
        Me.grpHeight.Controls.Add(Me.umeInches)
        Me.grpHeight.Controls.Add(Me.grpMeasurementPosition)
        Me.grpHeight.Controls.Add(Me.lblInches)
        Me.grpHeight.Controls.Add(Me.lblEights)
        Me.grpHeight.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHeight.Location = New System.Drawing.Point(8, 88)
        Me.grpHeight.Name = "grpHeight"
        Me.grpHeight.Size = New System.Drawing.Size(216, 104)
        Me.grpHeight.TabIndex = 3
        Me.grpHeight.TabStop = False
        Me.grpHeight.Text = "Height"
        '
        'nupEighths
        '
        Me.nupEighths.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.nupEighths.InputMask = "n"
        Me.nupEighths.Location = New System.Drawing.Point(144, 17)
        Me.nupEighths.MaxValue = 7
        Me.nupEighths.MinValue = 0
        Me.nupEighths.Name = "nupEighths"
        Me.nupEighths.PromptChar = " "c
        Me.nupEighths.Size = New System.Drawing.Size(48, 20)
        Me.nupEighths.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.nupEighths.TabIndex = 3
        Me.nupEighths.Tag = "Eighths"
        '
        'umeInches
        '
        Me.umeInches.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.[Integer]
        Me.umeInches.InputMask = "99"
        Me.umeInches.Location = New System.Drawing.Point(48, 16)
        Me.umeInches.Name = "umeInches"
        Me.umeInches.PromptChar = " "c
        Me.umeInches.Size = New System.Drawing.Size(36, 20)
        Me.umeInches.TabIndex = 1
        Me.umeInches.Tag = "Inches"
        '
        'grpMeasurementPosition
        '
        Me.grpMeasurementPosition.Controls.Add(Me.radPositionStanding)
        Me.grpMeasurementPosition.Controls.Add(Me.radPositionRecumbent)
        Me.grpMeasurementPosition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMeasurementPosition.Location = New System.Drawing.Point(8, 48)
        Me.grpMeasurementPosition.Name = "grpMeasurementPosition"
        Me.grpMeasurementPosition.Size = New System.Drawing.Size(200, 48)
        Me.grpMeasurementPosition.TabIndex = 4
        Me.grpMeasurementPosition.TabStop = False
        Me.grpMeasurementPosition.Text = "Measurement Position"
        '
        'radPositionStanding
        '
        Me.radPositionStanding.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radPositionStanding.Location = New System.Drawing.Point(120, 16)
        Me.radPositionStanding.Name = "radPositionStanding"
        Me.radPositionStanding.Size = New System.Drawing.Size(72, 24)
        Me.radPositionStanding.TabIndex = 4
        Me.radPositionStanding.Text = "Standing"
        '
        'radPositionRecumbent
        '
        Me.radPositionRecumbent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radPositionRecumbent.Location = New System.Drawing.Point(8, 16)
        Me.radPositionRecumbent.Name = "radPositionRecumbent"
        Me.radPositionRecumbent.Size = New System.Drawing.Size(88, 24)
        Me.radPositionRecumbent.TabIndex = 3
        Me.radPositionRecumbent.Text = "Recumbent"
        '
        'lblInches
        '
        Me.lblInches.Location = New System.Drawing.Point(4, 16)
        Me.lblInches.Name = "lblInches"
        Me.lblInches.Size = New System.Drawing.Size(40, 23)
        Me.lblInches.TabIndex = 0
        Me.lblInches.Text = "Inches"
        Me.lblInches.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEights
        '
        Me.lblEights.Location = New System.Drawing.Point(96, 16)
        Me.lblEights.Name = "lblEights"
        Me.lblEights.Size = New System.Drawing.Size(44, 23)
        Me.lblEights.TabIndex = 2
        Me.lblEights.Text = "Eighths"
        Me.lblEights.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(336, 274)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(416, 274)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'chkDoNotPlot
        '
        Me.chkDoNotPlot.AutoSize = True
        Me.chkDoNotPlot.Location = New System.Drawing.Point(240, 26)
        Me.chkDoNotPlot.Name = "chkDoNotPlot"
        Me.chkDoNotPlot.Size = New System.Drawing.Size(81, 17)
        Me.chkDoNotPlot.TabIndex = 9
        Me.chkDoNotPlot.Text = "Do Not Plot"
        Me.chkDoNotPlot.UseVisualStyleBackColor = True
        '
        'frmAddHeightWeight
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(504, 325)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpMeasurements)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.HelpProvider1.SetHelpKeyword(Me, "6200")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddHeightWeight"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpMeasurements.ResumeLayout(False)
        Me.grpMeasurements.PerformLayout()
        CType(Me.uccMeasurementDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWeight.ResumeLayout(False)
        Me.grpWeight.PerformLayout()
        Me.grpHeight.ResumeLayout(False)
        Me.grpHeight.PerformLayout()
        Me.grpMeasurementPosition.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAgeValue As System.Windows.Forms.Label
    Friend WithEvents grpWeight As WIC.Windows.Common.GroupBox
    Friend WithEvents lblBodyMassIndexValue As System.Windows.Forms.Label
    Protected WithEvents lblAgeAtMeasurement As System.Windows.Forms.Label
    Protected WithEvents cboPossibleMeasurementIncorrectReason As System.Windows.Forms.ComboBox
    Protected WithEvents radPositionRecumbent As System.Windows.Forms.RadioButton
    Protected WithEvents radPositionStanding As System.Windows.Forms.RadioButton
    Protected WithEvents grpMeasurementPosition As WIC.Windows.Common.GroupBox
    Protected WithEvents umeInches As WIC.Windows.Common.UltraMaskedEditControl
    Protected WithEvents umePounds As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblMeasurementDate As System.Windows.Forms.Label
    Friend WithEvents grpHeight As WIC.Windows.Common.GroupBox
    Friend WithEvents grpMeasurements As WIC.Windows.Common.GroupBox
    Friend WithEvents lblBodyMassIndex As System.Windows.Forms.Label
    Friend WithEvents lblEights As System.Windows.Forms.Label
    Friend WithEvents lblInches As System.Windows.Forms.Label
    Friend WithEvents lblPounds As System.Windows.Forms.Label
    Friend WithEvents lblOunces As System.Windows.Forms.Label
    Friend WithEvents lblPossibleIncorrectReason As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Protected WithEvents nupOunces As WIC.Windows.Common.UltraMaskedEditControl
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Protected WithEvents uccMeasurementDate As WIC.Windows.Common.CalendarControl
    Protected WithEvents cboMeasurementSource As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkDoNotPlot As System.Windows.Forms.CheckBox
    Protected WithEvents nupEighths As WIC.Windows.Common.UltraMaskedEditControl
End Class
