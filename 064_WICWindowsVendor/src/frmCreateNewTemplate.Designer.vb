<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateNewTemplate
  Inherits DRALENIA.BPDS.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.btnOK = New WIC.Windows.Common.ButtonControl
    Me.btnCancel = New WIC.Windows.Common.ButtonControl
    Me.gbNewTemplate = New WIC.Windows.Common.GroupBoxControl
    Me.gbAvailable = New WIC.Windows.Common.GroupBoxControl
    Me.lstAvailable = New WIC.Windows.Common.GroupedListBoxControl
    Me.chkSelectAllAvailable = New WIC.Windows.Common.CheckBoxControl
    Me.gbSelected = New WIC.Windows.Common.GroupBoxControl
    Me.lstSelected = New WIC.Windows.Common.GroupedListBoxControl
    Me.chkSelectAllSelected = New WIC.Windows.Common.CheckBoxControl
    Me.btnRemove = New WIC.Windows.Common.ButtonControl
    Me.btnAdd = New WIC.Windows.Common.ButtonControl
    Me.lblSigStaffMembers = New WIC.Windows.Common.LabelControl
    Me.cboSigStaffMembers = New WIC.Windows.Common.ComboBoxControl
    Me.chkIncludeSignature = New WIC.Windows.Common.CheckBoxControl
    Me.lblLogo = New WIC.Windows.Common.LabelControl
    Me.cboLogo = New WIC.Windows.Common.ComboBoxControl
    Me.chkIncludeLogo = New WIC.Windows.Common.CheckBoxControl
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    Me.gbNewTemplate.SuspendLayout()
    Me.gbAvailable.SuspendLayout()
    Me.gbSelected.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnOK
    '
    Me.btnOK.Location = New System.Drawing.Point(419, 351)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(75, 23)
    Me.btnOK.TabIndex = 11
    Me.btnOK.Text = "OK"
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.Location = New System.Drawing.Point(500, 351)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(75, 23)
    Me.btnCancel.TabIndex = 12
    Me.btnCancel.Text = "Cancel"
    '
    'gbNewTemplate
    '
    Me.gbNewTemplate.Controls.Add(Me.gbAvailable)
    Me.gbNewTemplate.Controls.Add(Me.gbSelected)
    Me.gbNewTemplate.Controls.Add(Me.btnRemove)
    Me.gbNewTemplate.Controls.Add(Me.btnAdd)
    Me.gbNewTemplate.Location = New System.Drawing.Point(3, 4)
    Me.gbNewTemplate.Name = "gbNewTemplate"
    Me.gbNewTemplate.Size = New System.Drawing.Size(573, 279)
    Me.gbNewTemplate.TabIndex = 5
    Me.gbNewTemplate.TabStop = False
    Me.gbNewTemplate.Text = "Template Field Selection"
    '
    'gbAvailable
    '
    Me.gbAvailable.Controls.Add(Me.lstAvailable)
    Me.gbAvailable.Controls.Add(Me.chkSelectAllAvailable)
    Me.gbAvailable.Location = New System.Drawing.Point(4, 19)
    Me.gbAvailable.Name = "gbAvailable"
    Me.gbAvailable.Size = New System.Drawing.Size(252, 254)
    Me.gbAvailable.TabIndex = 1
    Me.gbAvailable.TabStop = False
    Me.gbAvailable.Text = "Available Fields"
    '
    'lstAvailable
    '
    Me.lstAvailable.BackColor = System.Drawing.SystemColors.Window
    Me.lstAvailable.CaretIndex = 0
    Me.lstAvailable.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lstAvailable.FormattingEnabled = True
    Me.lstAvailable.GroupMember = Nothing
    Me.lstAvailable.Location = New System.Drawing.Point(5, 45)
    Me.lstAvailable.Name = "lstAvailable"
    Me.lstAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lstAvailable.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lstAvailable.Size = New System.Drawing.Size(240, 199)
    Me.lstAvailable.TabIndex = 2
    Me.lstAvailable.Tag = "AvailableFields"
    '
    'chkSelectAllAvailable
    '
    Me.chkSelectAllAvailable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.chkSelectAllAvailable.Location = New System.Drawing.Point(6, 21)
    Me.chkSelectAllAvailable.Name = "chkSelectAllAvailable"
    Me.chkSelectAllAvailable.Size = New System.Drawing.Size(70, 17)
    Me.chkSelectAllAvailable.TabIndex = 1
    Me.chkSelectAllAvailable.Tag = "SelectAllAvailable"
    Me.chkSelectAllAvailable.Text = "Select All"
    '
    'gbSelected
    '
    Me.gbSelected.Controls.Add(Me.lstSelected)
    Me.gbSelected.Controls.Add(Me.chkSelectAllSelected)
    Me.gbSelected.Location = New System.Drawing.Point(315, 19)
    Me.gbSelected.Name = "gbSelected"
    Me.gbSelected.Size = New System.Drawing.Size(251, 254)
    Me.gbSelected.TabIndex = 5
    Me.gbSelected.TabStop = False
    Me.gbSelected.Text = " Selected Fields"
    '
    'lstSelected
    '
    Me.lstSelected.BackColor = System.Drawing.SystemColors.Window
    Me.lstSelected.CaretIndex = 0
    Me.lstSelected.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lstSelected.FormattingEnabled = True
    Me.lstSelected.GroupMember = Nothing
    Me.lstSelected.Location = New System.Drawing.Point(6, 44)
    Me.lstSelected.Name = "lstSelected"
    Me.lstSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lstSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lstSelected.Size = New System.Drawing.Size(240, 199)
    Me.lstSelected.TabIndex = 6
    Me.lstSelected.Tag = "SelectedFields"
    '
    'chkSelectAllSelected
    '
    Me.chkSelectAllSelected.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.chkSelectAllSelected.Location = New System.Drawing.Point(7, 19)
    Me.chkSelectAllSelected.Name = "chkSelectAllSelected"
    Me.chkSelectAllSelected.Size = New System.Drawing.Size(70, 17)
    Me.chkSelectAllSelected.TabIndex = 5
    Me.chkSelectAllSelected.Tag = "SelectAllSelected"
    Me.chkSelectAllSelected.Text = "Select All"
    '
    'btnRemove
    '
    Me.btnRemove.Location = New System.Drawing.Point(266, 149)
    Me.btnRemove.Name = "btnRemove"
    Me.btnRemove.Size = New System.Drawing.Size(40, 40)
    Me.btnRemove.TabIndex = 4
    Me.btnRemove.Text = "<<"
    '
    'btnAdd
    '
    Me.btnAdd.Location = New System.Drawing.Point(266, 104)
    Me.btnAdd.Name = "btnAdd"
    Me.btnAdd.Size = New System.Drawing.Size(40, 40)
    Me.btnAdd.TabIndex = 3
    Me.btnAdd.Text = "  >>"
    '
    'lblSigStaffMembers
    '
    Me.lblSigStaffMembers.Location = New System.Drawing.Point(337, 295)
    Me.lblSigStaffMembers.Name = "lblSigStaffMembers"
    Me.lblSigStaffMembers.Size = New System.Drawing.Size(62, 13)
    Me.lblSigStaffMembers.TabIndex = 8
    Me.lblSigStaffMembers.Text = "Signature"
    Me.lblSigStaffMembers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cboSigStaffMembers
    '
    Me.cboSigStaffMembers.Location = New System.Drawing.Point(407, 291)
    Me.cboSigStaffMembers.Name = "cboSigStaffMembers"
    Me.cboSigStaffMembers.Size = New System.Drawing.Size(168, 21)
    Me.cboSigStaffMembers.TabIndex = 8
    Me.cboSigStaffMembers.Tag = "SignatureList"
    '
    'chkIncludeSignature
    '
    Me.chkIncludeSignature.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.chkIncludeSignature.Location = New System.Drawing.Point(186, 295)
    Me.chkIncludeSignature.Name = "chkIncludeSignature"
    Me.chkIncludeSignature.Size = New System.Drawing.Size(145, 17)
    Me.chkIncludeSignature.TabIndex = 7
    Me.chkIncludeSignature.Tag = "IncludeSignature"
    Me.chkIncludeSignature.Text = "Include Signature"
    '
    'lblLogo
    '
    Me.lblLogo.Location = New System.Drawing.Point(340, 324)
    Me.lblLogo.Name = "lblLogo"
    Me.lblLogo.Size = New System.Drawing.Size(57, 13)
    Me.lblLogo.TabIndex = 12
    Me.lblLogo.Text = "Logo"
    Me.lblLogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'cboLogo
    '
    Me.cboLogo.Location = New System.Drawing.Point(407, 320)
    Me.cboLogo.Name = "cboLogo"
    Me.cboLogo.Size = New System.Drawing.Size(168, 21)
    Me.cboLogo.TabIndex = 10
    Me.cboLogo.Tag = "LogoList"
    '
    'chkIncludeLogo
    '
    Me.chkIncludeLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.chkIncludeLogo.Location = New System.Drawing.Point(186, 324)
    Me.chkIncludeLogo.Name = "chkIncludeLogo"
    Me.chkIncludeLogo.Size = New System.Drawing.Size(145, 17)
    Me.chkIncludeLogo.TabIndex = 9
    Me.chkIncludeLogo.Tag = "IncludeLogo"
    Me.chkIncludeLogo.Text = "Include Logo"
    '
    'frmCreateNewTemplate
    '
    Me.AcceptButton = Me.btnOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(582, 389)
    Me.Controls.Add(Me.chkIncludeLogo)
    Me.Controls.Add(Me.cboLogo)
    Me.Controls.Add(Me.lblLogo)
    Me.Controls.Add(Me.chkIncludeSignature)
    Me.Controls.Add(Me.cboSigStaffMembers)
    Me.Controls.Add(Me.lblSigStaffMembers)
    Me.Controls.Add(Me.gbNewTemplate)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCreateNewTemplate"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "frmCreateNewTemplate"
    Me.gbNewTemplate.ResumeLayout(False)
    Me.gbAvailable.ResumeLayout(False)
    Me.gbSelected.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
  Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
  Friend WithEvents gbNewTemplate As WIC.Windows.Common.GroupBoxControl
  Friend WithEvents lstSelected As WIC.Windows.Common.GroupedListBoxControl
  Friend WithEvents lstAvailable As WIC.Windows.Common.GroupedListBoxControl
  Friend WithEvents btnRemove As WIC.Windows.Common.ButtonControl
  Friend WithEvents btnAdd As WIC.Windows.Common.ButtonControl
  Friend WithEvents chkSelectAllAvailable As WIC.Windows.Common.CheckBoxControl
  Friend WithEvents chkSelectAllSelected As WIC.Windows.Common.CheckBoxControl
  Friend WithEvents lblSigStaffMembers As WIC.Windows.Common.LabelControl
  Friend WithEvents cboSigStaffMembers As WIC.Windows.Common.ComboBoxControl
  Friend WithEvents gbSelected As WIC.Windows.Common.GroupBoxControl
  Friend WithEvents gbAvailable As WIC.Windows.Common.GroupBoxControl
  Friend WithEvents chkIncludeSignature As WIC.Windows.Common.CheckBoxControl
  Friend WithEvents lblLogo As WIC.Windows.Common.LabelControl
  Friend WithEvents cboLogo As WIC.Windows.Common.ComboBoxControl
  Friend WithEvents chkIncludeLogo As WIC.Windows.Common.CheckBoxControl
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
