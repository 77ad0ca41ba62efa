Partial Class frmMultiplePFDTUDates
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpPFDTU As System.Windows.Forms.GroupBox
    Friend WithEvents lstPFDTU As System.Windows.Forms.ListBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblPFDTUMessage As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpPFDTU = New System.Windows.Forms.GroupBox
        Me.lstPFDTU = New System.Windows.Forms.ListBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblPFDTUMessage = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpPFDTU.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPFDTU
        '
        Me.grpPFDTU.Controls.Add(Me.lstPFDTU)
        Me.grpPFDTU.Location = New System.Drawing.Point(13, 136)
        Me.grpPFDTU.Name = "grpPFDTU"
        Me.grpPFDTU.Size = New System.Drawing.Size(156, 74)
        Me.grpPFDTU.TabIndex = 1
        Me.grpPFDTU.TabStop = False
        Me.grpPFDTU.Text = "PFDTU"
        '
        'lstPFDTU
        '
        Me.lstPFDTU.Location = New System.Drawing.Point(9, 19)
        Me.lstPFDTU.Name = "lstPFDTU"
        Me.lstPFDTU.Size = New System.Drawing.Size(137, 43)
        Me.lstPFDTU.TabIndex = 0
        Me.lstPFDTU.Tag = "PFDTU"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(233, 227)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(147, 227)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'lblPFDTUMessage
        '
        Me.lblPFDTUMessage.Location = New System.Drawing.Point(10, 11)
        Me.lblPFDTUMessage.Name = "lblPFDTUMessage"
        Me.lblPFDTUMessage.Size = New System.Drawing.Size(298, 115)
        Me.lblPFDTUMessage.TabIndex = 0
        Me.lblPFDTUMessage.Text = "X"
        '
        'frmMultiplePFDTUDates
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(318, 260)
        Me.Controls.Add(Me.grpPFDTU)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPFDTUMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMultiplePFDTUDates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpPFDTU.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
