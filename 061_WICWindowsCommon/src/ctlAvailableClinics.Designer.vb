<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAvailableClinics
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected WithEvents lstClinic As System.Windows.Forms.ListBox
    Public WithEvents grpServiceSite As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpServiceSite = New System.Windows.Forms.GroupBox
        Me.lstClinic = New System.Windows.Forms.ListBox
        Me.grpServiceSite.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpServiceSite
        '
        Me.grpServiceSite.Controls.Add(Me.lstClinic)
        Me.grpServiceSite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpServiceSite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpServiceSite.Location = New System.Drawing.Point(0, 0)
        Me.grpServiceSite.Name = "grpServiceSite"
        Me.grpServiceSite.Size = New System.Drawing.Size(400, 192)
        Me.grpServiceSite.TabIndex = 1
        Me.grpServiceSite.TabStop = False
        Me.grpServiceSite.Text = "Clinic(s)"
        '
        'lstClinic
        '
        Me.lstClinic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstClinic.Location = New System.Drawing.Point(3, 16)
        Me.lstClinic.Name = "lstClinic"
        Me.lstClinic.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstClinic.Size = New System.Drawing.Size(394, 173)
        Me.lstClinic.TabIndex = 0
        Me.lstClinic.Tag = "Clinic(s)"
        '
        'ctlAvailableClinics
        '
        Me.Controls.Add(Me.grpServiceSite)
        Me.Name = "ctlAvailableClinics"
        Me.Size = New System.Drawing.Size(400, 192)
        Me.Tag = "Clinics"
        Me.grpServiceSite.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
