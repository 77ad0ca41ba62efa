<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVOCDocument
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

    Friend WithEvents chkTerminate As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTerminationDate As System.Windows.Forms.Label
    Friend WithEvents uccTerminationDate As WIC.Windows.Common.HaloSafe.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTerminationReason As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim uccTerminationDate_DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVOCDocument))
        Me.lblTerminationDate = New System.Windows.Forms.Label
        Me.chkTerminate = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccTerminationDate = New WIC.Windows.Common.HaloSafe.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTerminationReason = New System.Windows.Forms.ComboBox
        CType(Me.uccTerminationDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTerminationDate
        '
        Me.lblTerminationDate.Location = New System.Drawing.Point(8, 60)
        Me.lblTerminationDate.Name = "lblTerminationDate"
        Me.lblTerminationDate.Size = New System.Drawing.Size(92, 16)
        Me.lblTerminationDate.TabIndex = 1
        Me.lblTerminationDate.Text = "Termination Date"
        Me.lblTerminationDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTerminate
        '
        Me.chkTerminate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTerminate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTerminate.Location = New System.Drawing.Point(8, 28)
        Me.chkTerminate.Name = "chkTerminate"
        Me.chkTerminate.Size = New System.Drawing.Size(128, 16)
        Me.chkTerminate.TabIndex = 0
        Me.chkTerminate.Tag = "Terminate"
        Me.chkTerminate.Text = "Terminate Participant"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(208, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(120, 168)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'uccTerminationDate
        '
        Me.uccTerminationDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccTerminationDate.DateButtons.Add(uccTerminationDate_DateButton1)
        Me.uccTerminationDate.Format = "MM/dd/yyyy"
        Me.uccTerminationDate.Location = New System.Drawing.Point(104, 60)
        Me.uccTerminationDate.Name = "uccTerminationDate"
        Me.uccTerminationDate.NonAutoSizeHeight = 24
        Me.uccTerminationDate.NullDateLabel = ""
        Me.uccTerminationDate.Size = New System.Drawing.Size(86, 21)
        Me.uccTerminationDate.TabIndex = 1
        Me.uccTerminationDate.Tag = "TerminationDate"
        Me.uccTerminationDate.Value = resources.GetObject("uccTerminationDate.Value")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Termination Reason"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTerminationReason
        '
        Me.cboTerminationReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTerminationReason.Location = New System.Drawing.Point(8, 108)
        Me.cboTerminationReason.Name = "cboTerminationReason"
        Me.cboTerminationReason.Size = New System.Drawing.Size(268, 21)
        Me.cboTerminationReason.TabIndex = 5
        Me.cboTerminationReason.Tag = "TerminationReason"
        '
        'frmVOCDocument
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(292, 200)
        Me.Controls.Add(Me.cboTerminationReason)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uccTerminationDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkTerminate)
        Me.Controls.Add(Me.lblTerminationDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Produce_VOC_Document_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVOCDocument"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        CType(Me.uccTerminationDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
