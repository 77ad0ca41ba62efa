<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHouseholdSelect
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents cboReason As System.Windows.Forms.ComboBox
    Friend WithEvents grpHouseholds As WIC.Windows.Common.GroupBox
    Friend WithEvents dgHouseholdChangeHis As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAuthRep As System.Windows.Forms.Button
#Region "WinForm Designer"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHouseholdSelect))
        Me.grpHouseholds = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgHouseholdChangeHis = New WIC.Windows.Common.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnFind = New System.Windows.Forms.Button
        Me.lblReason = New System.Windows.Forms.Label
        Me.cboReason = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnAuthRep = New System.Windows.Forms.Button
        Me.grpHouseholds.SuspendLayout()
        CType(Me.dgHouseholdChangeHis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpHouseholds
        '
        Me.grpHouseholds.Controls.Add(Me.dgHouseholdChangeHis)
        Me.grpHouseholds.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholds.Location = New System.Drawing.Point(8, 8)
        Me.grpHouseholds.Name = "grpHouseholds"
        Me.grpHouseholds.Size = New System.Drawing.Size(721, 216)
        Me.grpHouseholds.TabIndex = 0
        Me.grpHouseholds.TabStop = False
        Me.grpHouseholds.Text = "Households"
        '
        'dgHouseholdChangeHis
        '
        Me.dgHouseholdChangeHis.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgHouseholdChangeHis.CaptionVisible = False
        Me.dgHouseholdChangeHis.DataMember = ""
        Me.dgHouseholdChangeHis.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHouseholdChangeHis.Location = New System.Drawing.Point(8, 16)
        Me.dgHouseholdChangeHis.Mode = WIC.Windows.Common.SelectionMode.SingleCellSelector
        Me.dgHouseholdChangeHis.Name = "dgHouseholdChangeHis"
        Me.dgHouseholdChangeHis.Size = New System.Drawing.Size(707, 192)
        Me.dgHouseholdChangeHis.TabIndex = 0
        Me.dgHouseholdChangeHis.Tag = "HouseholdChangeHistory"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(649, 298)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(553, 298)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnFind
        '
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFind.Location = New System.Drawing.Point(457, 298)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(80, 23)
        Me.btnFind.TabIndex = 3
        Me.btnFind.Text = "&Find"
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(333, 242)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(136, 16)
        Me.lblReason.TabIndex = 1
        Me.lblReason.Tag = "Reason"
        Me.lblReason.Text = "Reason for ID Change"
        Me.lblReason.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboReason
        '
        Me.cboReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReason.Location = New System.Drawing.Point(473, 242)
        Me.cboReason.Name = "cboReason"
        Me.cboReason.Size = New System.Drawing.Size(256, 21)
        Me.cboReason.TabIndex = 2
        Me.cboReason.Tag = "Reason for ID Change"
        '
        'btnAuthRep
        '
        Me.btnAuthRep.Location = New System.Drawing.Point(345, 298)
        Me.btnAuthRep.Name = "btnAuthRep"
        Me.btnAuthRep.Size = New System.Drawing.Size(97, 23)
        Me.btnAuthRep.TabIndex = 6
        Me.btnAuthRep.Text = "Edit Auth Rep"
        Me.btnAuthRep.UseVisualStyleBackColor = True
        '
        'frmHouseholdSelect
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(741, 333)
        Me.Controls.Add(Me.btnAuthRep)
        Me.Controls.Add(Me.cboReason)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpHouseholds)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Clinic\Select_Existing_Household_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHouseholdSelect"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Existing Household"
        Me.grpHouseholds.ResumeLayout(False)
        CType(Me.dgHouseholdChangeHis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region

End Class
