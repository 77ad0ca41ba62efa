Namespace Windows.Forms
Partial Class Form
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'Form
        '
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.KeyPreview = True
        Me.Name = "Form"
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
