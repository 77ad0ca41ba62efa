<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReinstate
    Inherits WIC.Windows.Vendor.frmDialogBase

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
    Friend WithEvents lblReinstateDate As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents chkVendorStamp As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents uccReinstateDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblReinstate As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReinstate))
        Me.chkVendorStamp = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.uccReinstateDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblReinstate = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccReinstateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkVendorStamp
        '
        Me.chkVendorStamp.Location = New System.Drawing.Point(48, 48)
        Me.chkVendorStamp.Name = "chkVendorStamp"
        Me.chkVendorStamp.Size = New System.Drawing.Size(152, 24)
        Me.chkVendorStamp.TabIndex = 2
        Me.chkVendorStamp.Text = "Reinstate Vendor Stamp "
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(72, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(152, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'uccReinstateDate
        '
        DateButton1.Caption = "Today"
        Me.uccReinstateDate.DateButtons.Add(DateButton1)
        Me.uccReinstateDate.Location = New System.Drawing.Point(136, 16)
        Me.uccReinstateDate.Name = "uccReinstateDate"
        Me.uccReinstateDate.Format = "MM/dd/yyyy"
        Me.uccReinstateDate.NonAutoSizeHeight = 16
        Me.uccReinstateDate.Size = New System.Drawing.Size(90, 21)
        Me.uccReinstateDate.TabIndex = 6
        Me.uccReinstateDate.Tag = "uccReinstateDate"
        Me.uccReinstateDate.Value = resources.GetObject("uccReinstateDate.Value")
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(152, 88)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 24)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'lblReinstate
        '
        Me.lblReinstate.Location = New System.Drawing.Point(8, 16)
        Me.lblReinstate.Name = "lblReinstate"
        Me.lblReinstate.Size = New System.Drawing.Size(120, 21)
        Me.lblReinstate.TabIndex = 8
        Me.lblReinstate.Text = "Reinstate Vendor Date"
        Me.lblReinstate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmReinstate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(250, 120)
        Me.Controls.Add(Me.lblReinstate)
        Me.Controls.Add(Me.uccReinstateDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkVendorStamp)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Reinstate_Vendor_and_Vendor_Stamp_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReinstate"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReinstate"
        CType(Me.uccReinstateDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
