Partial Class frmInvestigationResults

    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents grpGrid As System.Windows.Forms.GroupBox
    Friend WithEvents grpFilter As System.Windows.Forms.GroupBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents lblStateWicId As System.Windows.Forms.Label
    Friend WithEvents dgDuplicateParticipant As Wic.Windows.Common.DataGrid
    Friend WithEvents umeStateWicID As Wic.Windows.Common.UltraMaskedEditControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblText = New System.Windows.Forms.Label
        Me.grpGrid = New System.Windows.Forms.GroupBox
        Me.dgDuplicateParticipant = New Wic.Windows.Common.DataGrid
        Me.grpFilter = New System.Windows.Forms.GroupBox
        Me.umeStateWicID = New Wic.Windows.Common.UltraMaskedEditControl
        Me.lblStateWicId = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpGrid.SuspendLayout()
        CType(Me.dgDuplicateParticipant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEdit
        '
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(512, 432)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(600, 432)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'lblText
        '
        Me.lblText.Location = New System.Drawing.Point(16, 432)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(136, 16)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = "* Denotes Possible Match"
        '
        'grpGrid
        '
        Me.grpGrid.Controls.Add(Me.dgDuplicateParticipant)
        Me.grpGrid.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpGrid.Location = New System.Drawing.Point(8, 96)
        Me.grpGrid.Name = "grpGrid"
        Me.grpGrid.Size = New System.Drawing.Size(680, 320)
        Me.grpGrid.TabIndex = 1
        Me.grpGrid.TabStop = False
        '
        'dgDuplicateParticipant
        '
        Me.dgDuplicateParticipant.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgDuplicateParticipant.CaptionVisible = False
        Me.dgDuplicateParticipant.DataMember = ""
        Me.dgDuplicateParticipant.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDuplicateParticipant.Location = New System.Drawing.Point(8, 16)
        Me.dgDuplicateParticipant.Mode = Wic.Windows.Common.SelectionMode.SelectByRow
        Me.dgDuplicateParticipant.Name = "dgDuplicateParticipant"
        Me.dgDuplicateParticipant.Size = New System.Drawing.Size(664, 296)
        Me.dgDuplicateParticipant.TabIndex = 2
        Me.dgDuplicateParticipant.Tag = "DuplicateParticipant"
        '
        'grpFilter
        '
        Me.grpFilter.Controls.Add(Me.umeStateWicID)
        Me.grpFilter.Controls.Add(Me.lblStateWicId)
        Me.grpFilter.Controls.Add(Me.btnApply)
        Me.grpFilter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFilter.Location = New System.Drawing.Point(8, 8)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(680, 80)
        Me.grpFilter.TabIndex = 0
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filter Criteria"
        '
        'umeStateWicID
        '
        Me.umeStateWicID.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.String
        Me.umeStateWicID.InputMask = "aaaaaaaa"
        Me.umeStateWicID.Location = New System.Drawing.Point(232, 32)
        Me.umeStateWicID.Name = "umeStateWicID"
        Me.umeStateWicID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeStateWicID.Size = New System.Drawing.Size(104, 20)
        Me.umeStateWicID.TabIndex = 1
        Me.umeStateWicID.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.umeStateWicID.Tag = "StateWicId"
        '
        'lblStateWicId
        '
        Me.lblStateWicId.Location = New System.Drawing.Point(152, 40)
        Me.lblStateWicId.Name = "lblStateWicId"
        Me.lblStateWicId.Size = New System.Drawing.Size(72, 16)
        Me.lblStateWicId.TabIndex = 4
        Me.lblStateWicId.Tag = "StateWicId"
        Me.lblStateWicId.Text = "State WIC ID"
        '
        'btnApply
        '
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(368, 32)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "&Apply"
        '
        'frmInvestigationResults
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(696, 469)
        Me.Controls.Add(Me.grpFilter)
        Me.Controls.Add(Me.grpGrid)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvestigationResults"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = InitialWindowTitle
        Me.grpGrid.ResumeLayout(False)
        CType(Me.dgDuplicateParticipant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
