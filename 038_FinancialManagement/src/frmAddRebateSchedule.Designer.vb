<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAddRebateSchedule
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblAccountingYear As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents uccRebateEffectiveDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddRebateSchedule))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblAccountingYear = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.uccRebateEffectiveDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccRebateEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(184, 90)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(267, 90)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'lblAccountingYear
        '
        Me.lblAccountingYear.AutoSize = True
        Me.lblAccountingYear.Location = New System.Drawing.Point(40, 58)
        Me.lblAccountingYear.Name = "lblAccountingYear"
        Me.lblAccountingYear.Size = New System.Drawing.Size(164, 16)
        Me.lblAccountingYear.TabIndex = 8
        Me.lblAccountingYear.Text = "Rebate Schedule Effective Date"
        Me.lblAccountingYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(8, 10)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(334, 40)
        Me.lblMessage.TabIndex = 4
        Me.lblMessage.Text = "Enter the date the mid-term rebate adjustment becomes effective and Press OK to G" & _
            "enerate a new Rebate Schedule."
        '
        'uccRebateEffectiveDate
        '
        DateButton1.Caption = "Today"
        Me.uccRebateEffectiveDate.DateButtons.Add(DateButton1)
        Me.uccRebateEffectiveDate.Location = New System.Drawing.Point(216, 56)
        Me.uccRebateEffectiveDate.Name = "uccRebateEffectiveDate"
        Me.uccRebateEffectiveDate.NonAutoSizeHeight = 23
        Me.uccRebateEffectiveDate.NullDateLabel = ""
        Me.uccRebateEffectiveDate.Size = New System.Drawing.Size(88, 21)
        Me.uccRebateEffectiveDate.TabIndex = 0
        Me.uccRebateEffectiveDate.Tag = "Rebate Schedule Effective Date"
        Me.uccRebateEffectiveDate.Value = resources.GetObject("uccRebateEffectiveDate.Value")
        '
        'frmAddRebateSchedule
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(352, 121)
        Me.Controls.Add(Me.uccRebateEffectiveDate)
        Me.Controls.Add(Me.lblAccountingYear)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "FinMgt\Add_Rebate_Schedule_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddRebateSchedule"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Rebate Schedule"
        CType(Me.uccRebateEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
