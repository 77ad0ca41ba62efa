Partial Class frmCreateHealthNote

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpSoapNote As WIC.Windows.Common.GroupBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCreateHealthNote))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpSoapNote = New WIC.Windows.Common.GroupBox(Me.components)
        Me.txtNoteText = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpSoapNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(524, 456)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'grpSoapNote
        '
        Me.grpSoapNote.Controls.Add(Me.txtNoteText)
        Me.grpSoapNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSoapNote.Location = New System.Drawing.Point(8, 4)
        Me.grpSoapNote.Name = "grpSoapNote"
        Me.grpSoapNote.Size = New System.Drawing.Size(592, 440)
        Me.grpSoapNote.TabIndex = 0
        Me.grpSoapNote.TabStop = False
        Me.grpSoapNote.Text = "Note Text"
        '
        'txtNoteText
        '
        Me.txtNoteText.AcceptsReturn = True
        Me.txtNoteText.AcceptsTab = True
        Me.txtNoteText.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoteText.Location = New System.Drawing.Point(4, 16)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNoteText.Size = New System.Drawing.Size(584, 420)
        Me.txtNoteText.TabIndex = 0
        Me.txtNoteText.Tag = "NoteText"
        Me.txtNoteText.Text = ""
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(444, 456)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'frmCreateHealthNote
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(608, 488)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpSoapNote)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me, "otherbpi\create_note_screen.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCreateHealthNote"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Note"
        Me.grpSoapNote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
