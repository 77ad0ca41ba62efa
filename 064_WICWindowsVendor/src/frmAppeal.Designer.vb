<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppeal
    Inherits WIC.Windows.Vendor.frmDialogBase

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

    Friend WithEvents lblAppealType As System.Windows.Forms.Label
    Friend WithEvents lblDateAppealFiled As System.Windows.Forms.Label
    Friend WithEvents cboAppealType As System.Windows.Forms.ComboBox
    Friend WithEvents grpComments As System.Windows.Forms.GroupBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents uccDateAppealFiled As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppeal))
        Me.lblAppealType = New System.Windows.Forms.Label
        Me.lblDateAppealFiled = New System.Windows.Forms.Label
        Me.cboAppealType = New System.Windows.Forms.ComboBox
        Me.grpComments = New System.Windows.Forms.GroupBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.uccDateAppealFiled = New WIC.Windows.Common.CalendarControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpComments.SuspendLayout()
        CType(Me.uccDateAppealFiled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAppealType
        '
        Me.lblAppealType.Location = New System.Drawing.Point(12, 9)
        Me.lblAppealType.Name = "lblAppealType"
        Me.lblAppealType.Size = New System.Drawing.Size(56, 23)
        Me.lblAppealType.TabIndex = 0
        Me.lblAppealType.Text = "Type"
        Me.lblAppealType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateAppealFiled
        '
        Me.lblDateAppealFiled.Location = New System.Drawing.Point(12, 38)
        Me.lblDateAppealFiled.Name = "lblDateAppealFiled"
        Me.lblDateAppealFiled.Size = New System.Drawing.Size(58, 23)
        Me.lblDateAppealFiled.TabIndex = 2
        Me.lblDateAppealFiled.Text = "Date Filed"
        Me.lblDateAppealFiled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAppealType
        '
        Me.cboAppealType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAppealType.Location = New System.Drawing.Point(74, 9)
        Me.cboAppealType.Name = "cboAppealType"
        Me.cboAppealType.Size = New System.Drawing.Size(253, 21)
        Me.cboAppealType.TabIndex = 1
        '
        'grpComments
        '
        Me.grpComments.Controls.Add(Me.txtComments)
        Me.grpComments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpComments.Location = New System.Drawing.Point(7, 65)
        Me.grpComments.Name = "grpComments"
        Me.grpComments.Size = New System.Drawing.Size(368, 96)
        Me.grpComments.TabIndex = 3
        Me.grpComments.TabStop = False
        Me.grpComments.Text = "Comments"
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.Location = New System.Drawing.Point(4, 14)
        Me.txtComments.MaxLength = 4000
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(360, 78)
        Me.txtComments.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(300, 167)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(220, 167)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'uccDateAppealFiled
        '
        Me.uccDateAppealFiled.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateAppealFiled.DateButtons.Add(DateButton1)
        Me.uccDateAppealFiled.Location = New System.Drawing.Point(74, 38)
        Me.uccDateAppealFiled.Name = "uccDateAppealFiled"
        Me.uccDateAppealFiled.NonAutoSizeHeight = 23
        Me.uccDateAppealFiled.NullDateLabel = ""
        Me.uccDateAppealFiled.Size = New System.Drawing.Size(92, 21)
        Me.uccDateAppealFiled.TabIndex = 2
        Me.uccDateAppealFiled.Value = resources.GetObject("uccDateAppealFiled.Value")
        '
        'frmAppeal
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(384, 197)
        Me.Controls.Add(Me.uccDateAppealFiled)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpComments)
        Me.Controls.Add(Me.cboAppealType)
        Me.Controls.Add(Me.lblDateAppealFiled)
        Me.Controls.Add(Me.lblAppealType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppeal"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Administrative Review"
        Me.grpComments.ResumeLayout(False)
        Me.grpComments.PerformLayout()
        CType(Me.uccDateAppealFiled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
