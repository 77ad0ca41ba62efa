Partial Class frmLinkedParticipant

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents dgLinkedParticipants As WIC.Windows.Common.DataGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents grpParticipants As WIC.Windows.Common.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLinkedParticipant))
        Me.dgLinkedParticipants = New WIC.Windows.Common.DataGrid()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpParticipants = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkShowAll = New System.Windows.Forms.CheckBox()
        CType(Me.dgLinkedParticipants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParticipants.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgLinkedParticipants
        '
        Me.dgLinkedParticipants.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgLinkedParticipants.CaptionVisible = False
        Me.dgLinkedParticipants.DataMember = ""
        Me.dgLinkedParticipants.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgLinkedParticipants.Location = New System.Drawing.Point(8, 16)
        Me.dgLinkedParticipants.Mode = WIC.Windows.Common.SelectionMode.Single
        Me.dgLinkedParticipants.Name = "dgLinkedParticipants"
        Me.dgLinkedParticipants.Size = New System.Drawing.Size(304, 176)
        Me.dgLinkedParticipants.TabIndex = 0
        Me.dgLinkedParticipants.Tag = "LinkedParticipant"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(254, 212)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(166, 212)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'grpParticipants
        '
        Me.grpParticipants.Controls.Add(Me.dgLinkedParticipants)
        Me.grpParticipants.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpParticipants.Location = New System.Drawing.Point(8, 8)
        Me.grpParticipants.Name = "grpParticipants"
        Me.grpParticipants.Size = New System.Drawing.Size(320, 200)
        Me.grpParticipants.TabIndex = 3
        Me.grpParticipants.TabStop = False
        '
        'chkShowAll
        '
        Me.chkShowAll.AutoSize = True
        Me.chkShowAll.Location = New System.Drawing.Point(8, 217)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.Size = New System.Drawing.Size(67, 17)
        Me.chkShowAll.TabIndex = 4
        Me.chkShowAll.Text = "Show All"
        Me.chkShowAll.UseVisualStyleBackColor = True
        '
        'frmLinkedParticipant
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(336, 241)
        Me.Controls.Add(Me.chkShowAll)
        Me.Controls.Add(Me.grpParticipants)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLinkedParticipant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linked Participant"
        CType(Me.dgLinkedParticipants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParticipants.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
