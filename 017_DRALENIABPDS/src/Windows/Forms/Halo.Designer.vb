Namespace Windows.Forms
    Partial Class Halo
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'Required by the Windows Form Designer
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.CausesValidation = False
            Me.ClientSize = New System.Drawing.Size(336, 280)
            Me.ControlBox = False
            Me.Enabled = False
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "Halo"
            Me.ShowInTaskbar = False
            Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.Text = ""
            Me.TransparencyKey = System.Drawing.SystemColors.Control
        End Sub
    End Class
End Namespace
