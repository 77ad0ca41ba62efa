<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmVendorEmailSettings
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    Friend WithEvents lblSMTPAddress As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEmailAddress As WIC.Windows.Common.LabelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents txtSMTPAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailAddress As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtSMTPAddress = New System.Windows.Forms.TextBox
        Me.txtEmailAddress = New WIC.Windows.Common.MaskableTextBox
        Me.lblSMTPAddress = New WIC.Windows.Common.LabelControl
        Me.lblEmailAddress = New WIC.Windows.Common.LabelControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'txtSMTPAddress
        '
        Me.txtSMTPAddress.Location = New System.Drawing.Point(129, 8)
        Me.txtSMTPAddress.MaxLength = 500
        Me.txtSMTPAddress.Name = "txtSMTPAddress"
        Me.txtSMTPAddress.Size = New System.Drawing.Size(241, 20)
        Me.txtSMTPAddress.TabIndex = 0
        Me.txtSMTPAddress.Tag = "SMTP Address"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmailAddress.Location = New System.Drawing.Point(129, 37)
        Me.txtEmailAddress.MaxLength = 100
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Pattern = Nothing
        Me.txtEmailAddress.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEmailAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmailAddress.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEmailAddress.Size = New System.Drawing.Size(241, 20)
        Me.txtEmailAddress.TabIndex = 1
        Me.txtEmailAddress.Tag = "E-mail Address"
        Me.txtEmailAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblSMTPAddress
        '
        Me.lblSMTPAddress.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblSMTPAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSMTPAddress.Location = New System.Drawing.Point(0, 8)
        Me.lblSMTPAddress.Name = "lblSMTPAddress"
        Me.lblSMTPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSMTPAddress.Size = New System.Drawing.Size(121, 20)
        Me.lblSMTPAddress.TabIndex = 2
        Me.lblSMTPAddress.Text = "SMTP Server"
        Me.lblSMTPAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmailAddress
        '
        Me.lblEmailAddress.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblEmailAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEmailAddress.Location = New System.Drawing.Point(4, 37)
        Me.lblEmailAddress.Name = "lblEmailAddress"
        Me.lblEmailAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmailAddress.Size = New System.Drawing.Size(117, 20)
        Me.lblEmailAddress.TabIndex = 3
        Me.lblEmailAddress.Text = "From E-mail Address"
        Me.lblEmailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnOK.Image = Nothing
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Location = New System.Drawing.Point(211, 69)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(296, 69)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmVendorEmailSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 101)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblEmailAddress)
        Me.Controls.Add(Me.lblSMTPAddress)
        Me.Controls.Add(Me.txtEmailAddress)
        Me.Controls.Add(Me.txtSMTPAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "WICMgmt\Remote_Machine_Profile_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVendorEmailSettings"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "E-mail Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
