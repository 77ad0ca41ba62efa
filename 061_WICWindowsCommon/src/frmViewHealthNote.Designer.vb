Partial Class frmViewHealthNote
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

    'The System.ComponentModel.IContainer component is required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmViewHealthNote))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpNoteText = New GroupBox(components)
        Me.txtNoteText = New System.Windows.Forms.TextBox()
        Me.lblApplicationName = New System.Windows.Forms.Label()
        Me.lblApplicationArea = New System.Windows.Forms.Label()
        Me.grpNoteText.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(588, 468)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'grpNoteText
        '
        Me.grpNoteText.Controls.Add(Me.txtNoteText)
        Me.grpNoteText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNoteText.Location = New System.Drawing.Point(8, 8)
        Me.grpNoteText.Name = "grpNoteText"
        Me.grpNoteText.Size = New System.Drawing.Size(656, 448)
        Me.grpNoteText.TabIndex = 0
        Me.grpNoteText.TabStop = False
        Me.grpNoteText.Text = "Note Text"
        '
        'txtNoteText
        '
        Me.txtNoteText.BackColor = System.Drawing.SystemColors.Window
        Me.txtNoteText.Location = New System.Drawing.Point(4, 16)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNoteText.Size = New System.Drawing.Size(648, 428)
        Me.txtNoteText.TabIndex = 0
        Me.txtNoteText.Text = "This is a general note."
        '
        'lblApplicationName
        '
        Me.lblApplicationName.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblApplicationName.Location = New System.Drawing.Point(108, 468)
        Me.lblApplicationName.Name = "lblApplicationName"
        Me.lblApplicationName.Size = New System.Drawing.Size(260, 16)
        Me.lblApplicationName.TabIndex = 7
        '
        'lblApplicationArea
        '
        Me.lblApplicationArea.Location = New System.Drawing.Point(12, 468)
        Me.lblApplicationArea.Name = "lblApplicationArea"
        Me.lblApplicationArea.Size = New System.Drawing.Size(88, 16)
        Me.lblApplicationArea.TabIndex = 6
        Me.lblApplicationArea.Text = "Application Area"
        '
        'frmViewHealthNote
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(672, 500)
        Me.Controls.Add(Me.lblApplicationName)
        Me.Controls.Add(Me.lblApplicationArea)
        Me.Controls.Add(Me.grpNoteText)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewHealthNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selected Note - Full Page View"
        Me.grpNoteText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents grpNoteText As GroupBox
    Friend WithEvents lblApplicationName As System.Windows.Forms.Label
    Friend WithEvents lblApplicationArea As System.Windows.Forms.Label
End Class
