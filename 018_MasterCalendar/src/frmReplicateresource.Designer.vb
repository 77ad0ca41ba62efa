<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReplicateresource
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblServiceSite As System.Windows.Forms.Label
    Friend WithEvents grpCopyResource As System.Windows.Forms.GroupBox
    Friend WithEvents lblFromRes As System.Windows.Forms.Label
    Friend WithEvents lblToResource As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cboToResource As System.Windows.Forms.ComboBox
    Friend WithEvents cboFromResource As System.Windows.Forms.ComboBox
    Friend WithEvents lblApplyFrom As System.Windows.Forms.Label
    Friend WithEvents lblClinicValue As System.Windows.Forms.Label
    Friend WithEvents ctlDateRange As WIC.Windows.Common.ctlDateRange
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblClinicValue = New System.Windows.Forms.Label
        Me.lblServiceSite = New System.Windows.Forms.Label
        Me.grpCopyResource = New System.Windows.Forms.GroupBox
        Me.cboToResource = New System.Windows.Forms.ComboBox
        Me.lblToResource = New System.Windows.Forms.Label
        Me.cboFromResource = New System.Windows.Forms.ComboBox
        Me.lblFromRes = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.lblApplyFrom = New System.Windows.Forms.Label
        Me.ctlDateRange = New WIC.Windows.Common.ctlDateRange
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCopyResource.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(136, 148)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(216, 148)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'lblClinicValue
        '
        Me.lblClinicValue.ForeColor = System.Drawing.Color.Navy
        Me.lblClinicValue.Location = New System.Drawing.Point(48, 16)
        Me.lblClinicValue.Name = "lblClinicValue"
        Me.lblClinicValue.Size = New System.Drawing.Size(324, 23)
        Me.lblClinicValue.TabIndex = 0
        Me.lblClinicValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceSite
        '
        Me.lblServiceSite.Location = New System.Drawing.Point(12, 16)
        Me.lblServiceSite.Name = "lblServiceSite"
        Me.lblServiceSite.Size = New System.Drawing.Size(36, 23)
        Me.lblServiceSite.TabIndex = 0
        Me.lblServiceSite.Text = "Clinic"
        Me.lblServiceSite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCopyResource
        '
        Me.grpCopyResource.Controls.Add(Me.cboToResource)
        Me.grpCopyResource.Controls.Add(Me.lblToResource)
        Me.grpCopyResource.Controls.Add(Me.cboFromResource)
        Me.grpCopyResource.Controls.Add(Me.lblFromRes)
        Me.grpCopyResource.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCopyResource.Location = New System.Drawing.Point(8, 48)
        Me.grpCopyResource.Name = "grpCopyResource"
        Me.grpCopyResource.Size = New System.Drawing.Size(368, 56)
        Me.grpCopyResource.TabIndex = 1
        Me.grpCopyResource.TabStop = False
        Me.grpCopyResource.Text = "Copy Resource"
        '
        'cboToResource
        '
        Me.cboToResource.Location = New System.Drawing.Point(236, 24)
        Me.cboToResource.Name = "cboToResource"
        Me.cboToResource.Size = New System.Drawing.Size(121, 21)
        Me.cboToResource.TabIndex = 2
        '
        'lblToResource
        '
        Me.lblToResource.Location = New System.Drawing.Point(208, 24)
        Me.lblToResource.Name = "lblToResource"
        Me.lblToResource.Size = New System.Drawing.Size(24, 21)
        Me.lblToResource.TabIndex = 0
        Me.lblToResource.Text = "To"
        Me.lblToResource.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFromResource
        '
        Me.cboFromResource.Location = New System.Drawing.Point(56, 24)
        Me.cboFromResource.Name = "cboFromResource"
        Me.cboFromResource.Size = New System.Drawing.Size(121, 21)
        Me.cboFromResource.TabIndex = 1
        Me.cboFromResource.Text = "Clinic Staff"
        '
        'lblFromRes
        '
        Me.lblFromRes.Location = New System.Drawing.Point(12, 24)
        Me.lblFromRes.Name = "lblFromRes"
        Me.lblFromRes.Size = New System.Drawing.Size(40, 21)
        Me.lblFromRes.TabIndex = 0
        Me.lblFromRes.Text = "From"
        Me.lblFromRes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(298, 148)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "&Apply"
        '
        'lblApplyFrom
        '
        Me.lblApplyFrom.Location = New System.Drawing.Point(44, 112)
        Me.lblApplyFrom.Name = "lblApplyFrom"
        Me.lblApplyFrom.Size = New System.Drawing.Size(72, 20)
        Me.lblApplyFrom.TabIndex = 0
        Me.lblApplyFrom.Text = "Apply from"
        Me.lblApplyFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlDateRange
        '
        Me.ctlDateRange.EndDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.ctlDateRange.Location = New System.Drawing.Point(120, 112)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(212, 24)
        Me.ctlDateRange.StartDate = New Date(2005, 10, 14, 0, 0, 0, 0)
        Me.ctlDateRange.TabIndex = 2
        '
        'frmReplicateresource
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(382, 180)
        Me.Controls.Add(Me.ctlDateRange)
        Me.Controls.Add(Me.lblApplyFrom)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.grpCopyResource)
        Me.Controls.Add(Me.lblClinicValue)
        Me.Controls.Add(Me.lblServiceSite)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "CAS\Replicate_Resource_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReplicateresource"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Replicate Resource"
        Me.grpCopyResource.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
