<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComparePotentialDuplicateParticipants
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkUndo = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.cSortOrder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cFieldID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cCriterion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cParticipant1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cParticipant2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cColorize = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grpResolveDuplicates = New System.Windows.Forms.GroupBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblUser = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbNotDupes = New System.Windows.Forms.RadioButton
        Me.rbActive2 = New System.Windows.Forms.RadioButton
        Me.rbActive1 = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpResolveDuplicates.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(576, 649)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(66, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkUndo
        '
        Me.chkUndo.AutoSize = True
        Me.chkUndo.Location = New System.Drawing.Point(18, 19)
        Me.chkUndo.Name = "chkUndo"
        Me.chkUndo.Size = New System.Drawing.Size(52, 17)
        Me.chkUndo.TabIndex = 1
        Me.chkUndo.Text = "Undo"
        Me.chkUndo.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dgv)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(722, 557)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Potential Duplicates"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToOrderColumns = True
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cSortOrder, Me.cFieldID, Me.cCriterion, Me.cParticipant1, Me.cParticipant2, Me.cColorize})
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(6, 19)
        Me.dgv.Margin = New System.Windows.Forms.Padding(9)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(710, 532)
        Me.dgv.StandardTab = True
        Me.dgv.TabIndex = 0
        '
        'cSortOrder
        '
        Me.cSortOrder.HeaderText = "SortOrder"
        Me.cSortOrder.Name = "cSortOrder"
        Me.cSortOrder.ReadOnly = True
        Me.cSortOrder.Visible = False
        Me.cSortOrder.Width = 60
        '
        'cFieldID
        '
        Me.cFieldID.HeaderText = "FieldID"
        Me.cFieldID.Name = "cFieldID"
        Me.cFieldID.ReadOnly = True
        Me.cFieldID.Visible = False
        Me.cFieldID.Width = 60
        '
        'cCriterion
        '
        Me.cCriterion.HeaderText = "Criterion"
        Me.cCriterion.MinimumWidth = 100
        Me.cCriterion.Name = "cCriterion"
        Me.cCriterion.ReadOnly = True
        '
        'cParticipant1
        '
        Me.cParticipant1.HeaderText = "Participant 1 State WIC ID "
        Me.cParticipant1.MinimumWidth = 260
        Me.cParticipant1.Name = "cParticipant1"
        Me.cParticipant1.ReadOnly = True
        Me.cParticipant1.Width = 260
        '
        'cParticipant2
        '
        Me.cParticipant2.HeaderText = "Participant 2 State WIC ID "
        Me.cParticipant2.MinimumWidth = 260
        Me.cParticipant2.Name = "cParticipant2"
        Me.cParticipant2.ReadOnly = True
        Me.cParticipant2.Width = 260
        '
        'cColorize
        '
        Me.cColorize.HeaderText = "Colorize"
        Me.cColorize.Name = "cColorize"
        Me.cColorize.ReadOnly = True
        Me.cColorize.Visible = False
        '
        'grpResolveDuplicates
        '
        Me.grpResolveDuplicates.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpResolveDuplicates.Controls.Add(Me.lblDate)
        Me.grpResolveDuplicates.Controls.Add(Me.lblUser)
        Me.grpResolveDuplicates.Controls.Add(Me.Label2)
        Me.grpResolveDuplicates.Controls.Add(Me.Label1)
        Me.grpResolveDuplicates.Controls.Add(Me.rbNotDupes)
        Me.grpResolveDuplicates.Controls.Add(Me.rbActive2)
        Me.grpResolveDuplicates.Controls.Add(Me.rbActive1)
        Me.grpResolveDuplicates.Controls.Add(Me.chkUndo)
        Me.grpResolveDuplicates.Location = New System.Drawing.Point(12, 577)
        Me.grpResolveDuplicates.Name = "grpResolveDuplicates"
        Me.grpResolveDuplicates.Size = New System.Drawing.Size(558, 95)
        Me.grpResolveDuplicates.TabIndex = 1
        Me.grpResolveDuplicates.TabStop = False
        Me.grpResolveDuplicates.Tag = "ResolveDuplicates"
        Me.grpResolveDuplicates.Text = "Resolve Duplicates"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDate.Location = New System.Drawing.Point(445, 49)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(36, 13)
        Me.lblDate.TabIndex = 8
        Me.lblDate.Text = "DATE"
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblUser.Location = New System.Drawing.Point(444, 20)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(37, 13)
        Me.lblUser.TabIndex = 7
        Me.lblUser.Text = "USER"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(413, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "User"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(413, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Date"
        '
        'rbNotDupes
        '
        Me.rbNotDupes.AutoSize = True
        Me.rbNotDupes.Location = New System.Drawing.Point(75, 65)
        Me.rbNotDupes.Name = "rbNotDupes"
        Me.rbNotDupes.Size = New System.Drawing.Size(167, 17)
        Me.rbNotDupes.TabIndex = 4
        Me.rbNotDupes.TabStop = True
        Me.rbNotDupes.Text = "Participants are not duplicates"
        Me.rbNotDupes.UseVisualStyleBackColor = True
        '
        'rbActive2
        '
        Me.rbActive2.AutoSize = True
        Me.rbActive2.Location = New System.Drawing.Point(75, 42)
        Me.rbActive2.Name = "rbActive2"
        Me.rbActive2.Size = New System.Drawing.Size(231, 17)
        Me.rbActive2.TabIndex = 3
        Me.rbActive2.TabStop = True
        Me.rbActive2.Text = "Keep {1} active and label {0} as a duplicate"
        Me.rbActive2.UseVisualStyleBackColor = True
        '
        'rbActive1
        '
        Me.rbActive1.AutoSize = True
        Me.rbActive1.Location = New System.Drawing.Point(75, 19)
        Me.rbActive1.Name = "rbActive1"
        Me.rbActive1.Size = New System.Drawing.Size(231, 17)
        Me.rbActive1.TabIndex = 2
        Me.rbActive1.TabStop = True
        Me.rbActive1.Text = "Keep {0} active and label {1} as a duplicate"
        Me.rbActive1.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(648, 649)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "SortOrder"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "FieldID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Criterion"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Participant 1 State WIC ID "
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Participant 2 State WIC ID "
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Colorize"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'frmComparePotentialDuplicateParticipants
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(728, 684)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpResolveDuplicates)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinimumSize = New System.Drawing.Size(744, 722)
        Me.Name = "frmComparePotentialDuplicateParticipants"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Compare Potential Duplicate Participants"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpResolveDuplicates.ResumeLayout(False)
        Me.grpResolveDuplicates.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkUndo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents grpResolveDuplicates As System.Windows.Forms.GroupBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbNotDupes As System.Windows.Forms.RadioButton
    Friend WithEvents rbActive2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbActive1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cSortOrder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cFieldID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cCriterion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cParticipant1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cParticipant2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cColorize As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
