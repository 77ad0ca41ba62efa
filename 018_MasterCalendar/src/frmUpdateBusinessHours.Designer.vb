<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateBusinessHours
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

    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents umeStartTime As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeEndTime As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpdateBusinessHours))
        Me.lblStartTime = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.umeStartTime = New WIC.Windows.Common.UltraMaskedEditControl
        Me.umeEndTime = New WIC.Windows.Common.UltraMaskedEditControl
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'lblStartTime
        '
        Me.lblStartTime.Location = New System.Drawing.Point(8, 12)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(56, 20)
        Me.lblStartTime.TabIndex = 0
        Me.lblStartTime.Text = "Start Time"
        Me.lblStartTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndTime
        '
        Me.lblEndTime.Location = New System.Drawing.Point(160, 12)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(56, 20)
        Me.lblEndTime.TabIndex = 0
        Me.lblEndTime.Text = "End Time"
        Me.lblEndTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(124, 52)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(204, 52)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'umeStartTime
        '
        Me.umeStartTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.umeStartTime.InputMask = "hh:mm tt"
        Me.umeStartTime.Location = New System.Drawing.Point(68, 12)
        Me.umeStartTime.Name = "umeStartTime"
        Me.umeStartTime.Size = New System.Drawing.Size(56, 20)
        Me.umeStartTime.TabIndex = 1
        Me.umeStartTime.Tag = "StartTime"
        '
        'umeEndTime
        '
        Me.umeEndTime.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.DateTime
        Me.umeEndTime.InputMask = "hh:mm tt"
        Me.umeEndTime.Location = New System.Drawing.Point(220, 12)
        Me.umeEndTime.Name = "umeEndTime"
        Me.umeEndTime.Size = New System.Drawing.Size(56, 20)
        Me.umeEndTime.TabIndex = 2
        Me.umeEndTime.Tag = "EndTime"
        '
        'frmUpdateBusinessHours
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(286, 83)
        Me.Controls.Add(Me.umeEndTime)
        Me.Controls.Add(Me.umeStartTime)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblEndTime)
        Me.Controls.Add(Me.lblStartTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Business_Hours_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateBusinessHours"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitleEdit
        Me.ResumeLayout(False)

    End Sub

End Class
