Partial Class frmLCDWindow
    Inherits System.Windows.Forms.Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CtlTopazLcdInterface1 As WIC.Windows.Common.ctlTopazLcdInterface
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CtlTopazLcdInterface1 = New WIC.Windows.Common.ctlTopazLcdInterface()
        Me.SuspendLayout()
        '
        'CtlTopazLcdInterface1
        '
        Me.CtlTopazLcdInterface1.Location = New System.Drawing.Point(8, 16)
        Me.CtlTopazLcdInterface1.Name = "CtlTopazLcdInterface1"
        Me.CtlTopazLcdInterface1.Size = New System.Drawing.Size(400, 160)
        Me.CtlTopazLcdInterface1.TabIndex = 0
        '
        'frmLCDWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.CtlTopazLcdInterface1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLCDWindow"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Signature Capture"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
