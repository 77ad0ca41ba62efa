<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlNoticeType
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Public WithEvents grpNoticeType As System.Windows.Forms.GroupBox
    Public WithEvents radPostcard As System.Windows.Forms.RadioButton
    Public WithEvents radLetter As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpNoticeType = New System.Windows.Forms.GroupBox
        Me.radPostcard = New System.Windows.Forms.RadioButton
        Me.radLetter = New System.Windows.Forms.RadioButton
        Me.grpNoticeType.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNoticeType
        '
        Me.grpNoticeType.Controls.Add(Me.radPostcard)
        Me.grpNoticeType.Controls.Add(Me.radLetter)
        Me.grpNoticeType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpNoticeType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNoticeType.Location = New System.Drawing.Point(0, 0)
        Me.grpNoticeType.Name = "grpNoticeType"
        Me.grpNoticeType.Size = New System.Drawing.Size(184, 72)
        Me.grpNoticeType.TabIndex = 9
        Me.grpNoticeType.TabStop = False
        Me.grpNoticeType.Text = "Output Type"
        '
        'radPostcard
        '
        Me.radPostcard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radPostcard.Location = New System.Drawing.Point(80, 20)
        Me.radPostcard.Name = "radPostcard"
        Me.radPostcard.Size = New System.Drawing.Size(72, 24)
        Me.radPostcard.TabIndex = 1
        Me.radPostcard.Text = "Postcard"
        '
        'radLetter
        '
        Me.radLetter.Checked = True
        Me.radLetter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radLetter.Location = New System.Drawing.Point(16, 20)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 24)
        Me.radLetter.TabIndex = 0
        Me.radLetter.TabStop = True
        Me.radLetter.Text = "Letter"
        '
        'ctlNoticeType
        '
        Me.Controls.Add(Me.grpNoticeType)
        Me.Name = "ctlNoticeType"
        Me.Size = New System.Drawing.Size(184, 72)
        Me.grpNoticeType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
