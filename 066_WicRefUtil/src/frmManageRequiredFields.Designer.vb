Partial Class frmManageRequiredFields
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

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents grpCertRequiredInfo As System.Windows.Forms.GroupBox
    Friend WithEvents cboWICStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblWicStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents umeCertAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeCertRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grpVocRequiredInfo As System.Windows.Forms.GroupBox
    Friend WithEvents umeVocAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeVocRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstVocSelected As System.Windows.Forms.ListBox
    Friend WithEvents grpVOCAvailable As System.Windows.Forms.GroupBox
    Friend WithEvents lstVOCAvailable As System.Windows.Forms.ListBox
    Friend WithEvents grpCertAvailable As System.Windows.Forms.GroupBox
    Friend WithEvents lstCertAvailable As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstCertSelected As System.Windows.Forms.ListBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim MenuManagerAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim MenuManagerAppearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnApply = New System.Windows.Forms.Button
        Me.grpCertRequiredInfo = New System.Windows.Forms.GroupBox
        Me.umeCertAdd = New Infragistics.Win.Misc.UltraButton
        Me.umeCertRemove = New Infragistics.Win.Misc.UltraButton
        Me.cboWICStatus = New System.Windows.Forms.ComboBox
        Me.lblWicStatus = New Infragistics.Win.Misc.UltraLabel
        Me.grpVocRequiredInfo = New System.Windows.Forms.GroupBox
        Me.umeVocAdd = New Infragistics.Win.Misc.UltraButton
        Me.umeVocRemove = New Infragistics.Win.Misc.UltraButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstVocSelected = New System.Windows.Forms.ListBox
        Me.grpVOCAvailable = New System.Windows.Forms.GroupBox
        Me.lstVOCAvailable = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstCertSelected = New System.Windows.Forms.ListBox
        Me.grpCertAvailable = New System.Windows.Forms.GroupBox
        Me.lstCertAvailable = New System.Windows.Forms.ListBox
        Me.grpCertRequiredInfo.SuspendLayout()
        Me.grpVocRequiredInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpVOCAvailable.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpCertAvailable.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(581, 525)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(500, 525)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 29
        Me.btnOk.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(662, 525)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 31
        Me.btnApply.Text = "&Apply"
        '
        'grpCertRequiredInfo
        '
        Me.grpCertRequiredInfo.Controls.Add(Me.grpCertAvailable)
        Me.grpCertRequiredInfo.Controls.Add(Me.GroupBox2)
        Me.grpCertRequiredInfo.Controls.Add(Me.umeCertAdd)
        Me.grpCertRequiredInfo.Controls.Add(Me.umeCertRemove)
        Me.grpCertRequiredInfo.Location = New System.Drawing.Point(12, 37)
        Me.grpCertRequiredInfo.Name = "grpCertRequiredInfo"
        Me.grpCertRequiredInfo.Size = New System.Drawing.Size(725, 236)
        Me.grpCertRequiredInfo.TabIndex = 32
        Me.grpCertRequiredInfo.TabStop = False
        Me.grpCertRequiredInfo.Text = "Certification Required Information"
        '
        'umeCertAdd
        '
        Me.umeCertAdd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        MenuManagerAppearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        MenuManagerAppearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeCertAdd.Appearance = MenuManagerAppearance1
        Me.umeCertAdd.Location = New System.Drawing.Point(350, 77)
        Me.umeCertAdd.Name = "umeCertAdd"
        Me.umeCertAdd.Size = New System.Drawing.Size(32, 32)
        Me.umeCertAdd.TabIndex = 4
        '
        'umeCertRemove
        '
        Me.umeCertRemove.Anchor = System.Windows.Forms.AnchorStyles.Top
        MenuManagerAppearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        MenuManagerAppearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeCertRemove.Appearance = MenuManagerAppearance2
        Me.umeCertRemove.Location = New System.Drawing.Point(350, 124)
        Me.umeCertRemove.Name = "umeCertRemove"
        Me.umeCertRemove.Size = New System.Drawing.Size(32, 32)
        Me.umeCertRemove.TabIndex = 5
        '
        'cboWICStatus
        '
        Me.cboWICStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWICStatus.Location = New System.Drawing.Point(84, 10)
        Me.cboWICStatus.Name = "cboWICStatus"
        Me.cboWICStatus.Size = New System.Drawing.Size(144, 21)
        Me.cboWICStatus.TabIndex = 74
        Me.cboWICStatus.Tag = "WICCategory"
        '
        'lblWicStatus
        '
        Appearance14.TextHAlignAsString = "Right"
        Me.lblWicStatus.Appearance = Appearance14
        Me.lblWicStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWicStatus.Location = New System.Drawing.Point(4, 12)
        Me.lblWicStatus.Name = "lblWicStatus"
        Me.lblWicStatus.Size = New System.Drawing.Size(75, 18)
        Me.lblWicStatus.TabIndex = 75
        Me.lblWicStatus.Text = "WIC Category"
        '
        'grpVocRequiredInfo
        '
        Me.grpVocRequiredInfo.Controls.Add(Me.grpVOCAvailable)
        Me.grpVocRequiredInfo.Controls.Add(Me.GroupBox1)
        Me.grpVocRequiredInfo.Controls.Add(Me.umeVocAdd)
        Me.grpVocRequiredInfo.Controls.Add(Me.umeVocRemove)
        Me.grpVocRequiredInfo.Location = New System.Drawing.Point(12, 283)
        Me.grpVocRequiredInfo.Name = "grpVocRequiredInfo"
        Me.grpVocRequiredInfo.Size = New System.Drawing.Size(725, 236)
        Me.grpVocRequiredInfo.TabIndex = 33
        Me.grpVocRequiredInfo.TabStop = False
        Me.grpVocRequiredInfo.Text = "VOC Certification Required Information"
        '
        'umeVocAdd
        '
        Me.umeVocAdd.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeVocAdd.Appearance = Appearance15
        Me.umeVocAdd.Location = New System.Drawing.Point(350, 72)
        Me.umeVocAdd.Name = "umeVocAdd"
        Me.umeVocAdd.Size = New System.Drawing.Size(32, 32)
        Me.umeVocAdd.TabIndex = 4
        '
        'umeVocRemove
        '
        Me.umeVocRemove.Anchor = System.Windows.Forms.AnchorStyles.Top
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeVocRemove.Appearance = Appearance17
        Me.umeVocRemove.Location = New System.Drawing.Point(350, 122)
        Me.umeVocRemove.Name = "umeVocRemove"
        Me.umeVocRemove.Size = New System.Drawing.Size(32, 32)
        Me.umeVocRemove.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstVocSelected)
        Me.GroupBox1.Location = New System.Drawing.Point(388, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(324, 211)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected"
        '
        'lstVocSelected
        '
        Me.lstVocSelected.FormattingEnabled = True
        Me.lstVocSelected.Location = New System.Drawing.Point(16, 16)
        Me.lstVocSelected.Name = "lstVocSelected"
        Me.lstVocSelected.Size = New System.Drawing.Size(298, 186)
        Me.lstVocSelected.TabIndex = 2
        '
        'grpVOCAvailable
        '
        Me.grpVOCAvailable.Controls.Add(Me.lstVOCAvailable)
        Me.grpVOCAvailable.Location = New System.Drawing.Point(17, 19)
        Me.grpVOCAvailable.Name = "grpVOCAvailable"
        Me.grpVOCAvailable.Size = New System.Drawing.Size(324, 211)
        Me.grpVOCAvailable.TabIndex = 7
        Me.grpVOCAvailable.TabStop = False
        Me.grpVOCAvailable.Text = "Available"
        '
        'lstVOCAvailable
        '
        Me.lstVOCAvailable.FormattingEnabled = True
        Me.lstVOCAvailable.Location = New System.Drawing.Point(16, 16)
        Me.lstVOCAvailable.Name = "lstVOCAvailable"
        Me.lstVOCAvailable.Size = New System.Drawing.Size(298, 186)
        Me.lstVOCAvailable.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstCertSelected)
        Me.GroupBox2.Location = New System.Drawing.Point(388, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(324, 211)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Selected"
        '
        'lstCertSelected
        '
        Me.lstCertSelected.FormattingEnabled = True
        Me.lstCertSelected.Location = New System.Drawing.Point(16, 16)
        Me.lstCertSelected.Name = "lstCertSelected"
        Me.lstCertSelected.Size = New System.Drawing.Size(298, 186)
        Me.lstCertSelected.TabIndex = 2
        '
        'grpCertAvailable
        '
        Me.grpCertAvailable.Controls.Add(Me.lstCertAvailable)
        Me.grpCertAvailable.Location = New System.Drawing.Point(17, 19)
        Me.grpCertAvailable.Name = "grpCertAvailable"
        Me.grpCertAvailable.Size = New System.Drawing.Size(324, 211)
        Me.grpCertAvailable.TabIndex = 7
        Me.grpCertAvailable.TabStop = False
        Me.grpCertAvailable.Text = "Available"
        '
        'lstCertAvailable
        '
        Me.lstCertAvailable.FormattingEnabled = True
        Me.lstCertAvailable.Location = New System.Drawing.Point(16, 16)
        Me.lstCertAvailable.Name = "lstCertAvailable"
        Me.lstCertAvailable.Size = New System.Drawing.Size(298, 186)
        Me.lstCertAvailable.TabIndex = 2
        '
        'frmManageRequiredFields
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(760, 576)
        Me.Controls.Add(Me.grpVocRequiredInfo)
        Me.Controls.Add(Me.cboWICStatus)
        Me.Controls.Add(Me.lblWicStatus)
        Me.Controls.Add(Me.grpCertRequiredInfo)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManageRequiredFields"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Required Fields"
        Me.grpCertRequiredInfo.ResumeLayout(False)
        Me.grpVocRequiredInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpVOCAvailable.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.grpCertAvailable.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
