<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithClinic
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

    'Form overrides dispose to clean up the component list.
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

    Public WithEvents CtlAvailableClinics As WIC.Windows.Common.ctlAvailableClinics

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics
        Me.SuspendLayout()
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtlAvailableClinics.Location = New System.Drawing.Point(0, 0)
        Me.CtlAvailableClinics.Name = "CtlAvailableClinics"
        Me.CtlAvailableClinics.Size = New System.Drawing.Size(408, 192)
        Me.CtlAvailableClinics.TabIndex = 0
        Me.CtlAvailableClinics.Tag = "Clinic(s)"
        '
        'frmReportDialogWithClinic
        '
        Me.ClientSize = New System.Drawing.Size(408, 400)
        Me.Controls.Add(Me.CtlAvailableClinics)
        Me.Name = "frmReportDialogWithClinic"
        Me.Controls.SetChildIndex(Me.CtlAvailableClinics, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
