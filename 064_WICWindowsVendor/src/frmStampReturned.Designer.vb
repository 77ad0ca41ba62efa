<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStampReturned
    Inherits WIC.Windows.Vendor.frmDialogBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblDateStampReturned As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccStampReturnedDate As WIC.Windows.Common.CalendarControl
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStampReturned))
        Me.lblDateStampReturned = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccStampReturnedDate = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.uccStampReturnedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateStampReturned
        '
        Me.lblDateStampReturned.Location = New System.Drawing.Point(12, 11)
        Me.lblDateStampReturned.Name = "lblDateStampReturned"
        Me.lblDateStampReturned.Size = New System.Drawing.Size(116, 23)
        Me.lblDateStampReturned.TabIndex = 0
        Me.lblDateStampReturned.Text = "Date Stamp Returned"
        Me.lblDateStampReturned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(148, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(68, 48)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'uccStampReturnedDate
        '
        DateButton1.Caption = "Today"
        Me.uccStampReturnedDate.DateButtons.Add(DateButton1)
        Me.uccStampReturnedDate.Location = New System.Drawing.Point(132, 12)
        Me.uccStampReturnedDate.Name = "uccStampReturnedDate"
        Me.uccStampReturnedDate.NonAutoSizeHeight = 23
        Me.uccStampReturnedDate.NullDateLabel = ""
        Me.uccStampReturnedDate.Size = New System.Drawing.Size(92, 21)
        Me.uccStampReturnedDate.TabIndex = 0
        Me.uccStampReturnedDate.Tag = "Stamp Returned"
        Me.uccStampReturnedDate.Value = resources.GetObject("uccStampReturnedDate.Value")
        '
        'frmStampReturned
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(232, 78)
        Me.Controls.Add(Me.uccStampReturnedDate)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDateStampReturned)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Stamp_Returned_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Name = "frmStampReturned"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = ""
        CType(Me.uccStampReturnedDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
