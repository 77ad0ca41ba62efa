<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpecialTraining
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboTrainingType As System.Windows.Forms.ComboBox
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents lblTrainingType As System.Windows.Forms.Label
    Friend WithEvents lblScheduledDate As System.Windows.Forms.Label
    Protected WithEvents uccScheduledDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSpecialTraining))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboTrainingType = New System.Windows.Forms.ComboBox
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.lblTrainingType = New System.Windows.Forms.Label
        Me.lblScheduledDate = New System.Windows.Forms.Label
        Me.uccScheduledDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpComments.SuspendLayout()
        CType(Me.uccScheduledDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(460, 172)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(380, 172)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'cboTrainingType
        '
        Me.cboTrainingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTrainingType.ItemHeight = 14
        Me.cboTrainingType.Location = New System.Drawing.Point(272, 12)
        Me.cboTrainingType.Name = "cboTrainingType"
        Me.cboTrainingType.Size = New System.Drawing.Size(264, 21)
        Me.cboTrainingType.TabIndex = 1
        Me.cboTrainingType.Tag = "TrainingType"
        '
        'grpComments
        '
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpComments.Location = New System.Drawing.Point(8, 40)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(528, 120)
        Me.grpComments.TabIndex = 2
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(4, 14)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(516, 102)
        Me.txtComments.TabIndex = 0
        Me.txtComments.Tag = "Comments"
        Me.txtComments.Text = ""
        '
        'lblTrainingType
        '
        Me.lblTrainingType.Location = New System.Drawing.Point(192, 12)
        Me.lblTrainingType.Name = "lblTrainingType"
        Me.lblTrainingType.Size = New System.Drawing.Size(76, 23)
        Me.lblTrainingType.TabIndex = 0
        Me.lblTrainingType.Text = "Training Type"
        Me.lblTrainingType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScheduledDate
        '
        Me.lblScheduledDate.Location = New System.Drawing.Point(8, 12)
        Me.lblScheduledDate.Name = "lblScheduledDate"
        Me.lblScheduledDate.Size = New System.Drawing.Size(88, 23)
        Me.lblScheduledDate.TabIndex = 0
        Me.lblScheduledDate.Text = "Scheduled Date"
        Me.lblScheduledDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccScheduledDate
        '
        DateButton1.Caption = "Today"
        Me.uccScheduledDate.DateButtons.Add(DateButton1)
        Me.uccScheduledDate.Location = New System.Drawing.Point(100, 12)
        Me.uccScheduledDate.Name = "uccScheduledDate"
        Me.uccScheduledDate.NonAutoSizeHeight = 24
        Me.uccScheduledDate.NullDateLabel = ""
        Me.uccScheduledDate.Size = New System.Drawing.Size(88, 21)
        Me.uccScheduledDate.TabIndex = 0
        Me.uccScheduledDate.Tag = "ScheduledDate"
        Me.uccScheduledDate.Value = resources.GetObject("uccScheduledDate.Value")
        '
        'frmSpecialTraining
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(548, 202)
        Me.Controls.Add(Me.uccScheduledDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboTrainingType)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.lblTrainingType)
        Me.Controls.Add(Me.lblScheduledDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Special_Training_Scheduled_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSpecialTraining"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpComments.ResumeLayout(False)
        CType(Me.uccScheduledDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
