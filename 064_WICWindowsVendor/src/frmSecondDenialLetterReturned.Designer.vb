Partial Class frmSecondDenialLetterReturned
#Region "Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSecondDenialLetterReturned))
        Me.cboReasonReturned = New System.Windows.Forms.ComboBox
        Me.lblReasonReturned = New System.Windows.Forms.Label
        Me.lblDateSecondDenialLetterReturned = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDateSecondDenialLetterReturned = New WIC.Windows.Common.CalendarControl
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccDateSecondDenialLetterReturned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboReasonReturned
        '
        Me.cboReasonReturned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReasonReturned.Location = New System.Drawing.Point(200, 40)
        Me.cboReasonReturned.Name = "cboReasonReturned"
        Me.cboReasonReturned.Size = New System.Drawing.Size(224, 21)
        Me.cboReasonReturned.TabIndex = 3
        Me.cboReasonReturned.Tag = "ReasonReturned"
        '
        'lblReasonReturned
        '
        Me.lblReasonReturned.Location = New System.Drawing.Point(100, 40)
        Me.lblReasonReturned.Name = "lblReasonReturned"
        Me.lblReasonReturned.Size = New System.Drawing.Size(96, 23)
        Me.lblReasonReturned.TabIndex = 2
        Me.lblReasonReturned.Text = "Reason Returned"
        Me.lblReasonReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateSecondDenialLetterReturned
        '
        Me.lblDateSecondDenialLetterReturned.Location = New System.Drawing.Point(8, 12)
        Me.lblDateSecondDenialLetterReturned.Name = "lblDateSecondDenialLetterReturned"
        Me.lblDateSecondDenialLetterReturned.Size = New System.Drawing.Size(188, 23)
        Me.lblDateSecondDenialLetterReturned.TabIndex = 0
        Me.lblDateSecondDenialLetterReturned.Text = "Date Second Denial Letter Returned"
        Me.lblDateSecondDenialLetterReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(352, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(272, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'uccDateSecondDenialLetterReturned
        '
        Me.uccDateSecondDenialLetterReturned.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateSecondDenialLetterReturned.DateButtons.Add(DateButton1)
        Me.uccDateSecondDenialLetterReturned.Format = "MM/dd/yyyy"
        Me.uccDateSecondDenialLetterReturned.Location = New System.Drawing.Point(200, 12)
        Me.uccDateSecondDenialLetterReturned.Name = "uccDateSecondDenialLetterReturned"
        Me.uccDateSecondDenialLetterReturned.NonAutoSizeHeight = 24
        Me.uccDateSecondDenialLetterReturned.NullDateLabel = ""
        Me.uccDateSecondDenialLetterReturned.Size = New System.Drawing.Size(84, 21)
        Me.uccDateSecondDenialLetterReturned.TabIndex = 1
        Me.uccDateSecondDenialLetterReturned.Tag = "DateSecondDenialLetterReturned"
        Me.uccDateSecondDenialLetterReturned.Value = resources.GetObject("uccDateSecondDenialLetterReturned.Value")
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(352, 76)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'frmSecondDenialLetterReturned
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(436, 106)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.uccDateSecondDenialLetterReturned)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboReasonReturned)
        Me.Controls.Add(Me.lblReasonReturned)
        Me.Controls.Add(Me.lblDateSecondDenialLetterReturned)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Second_Denial_Letter_Returned_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSecondDenialLetterReturned"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = FormTitle
        CType(Me.uccDateSecondDenialLetterReturned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents cboReasonReturned As System.Windows.Forms.ComboBox
	Friend WithEvents lblReasonReturned As System.Windows.Forms.Label
	Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccDateSecondDenialLetterReturned As WIC.Windows.Common.CalendarControl
	Friend WithEvents lblDateSecondDenialLetterReturned As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region
End Class
