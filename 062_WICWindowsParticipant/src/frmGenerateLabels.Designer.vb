<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateLabels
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
    Public WithEvents grpWicCategory As System.Windows.Forms.GroupBox
    Public WithEvents lstWicCategory As System.Windows.Forms.ListBox
    Public WithEvents CtlAddressLabels As WIC.Windows.Common.ctlAddressLabels

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CtlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics
        Me.grpWicCategory = New System.Windows.Forms.GroupBox
        Me.lstWicCategory = New System.Windows.Forms.ListBox
        Me.CtlAddressLabels = New WIC.Windows.Common.ctlAddressLabels
        Me.grpWicCategory.SuspendLayout()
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
        'grpWicCategory
        '
        Me.grpWicCategory.Controls.Add(Me.lstWicCategory)
        Me.grpWicCategory.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpWicCategory.Location = New System.Drawing.Point(0, 192)
        Me.grpWicCategory.Name = "grpWicCategory"
        Me.grpWicCategory.Size = New System.Drawing.Size(408, 112)
        Me.grpWicCategory.TabIndex = 1
        Me.grpWicCategory.TabStop = False
        Me.grpWicCategory.Text = "WIC Category"
        '
        'lstWicCategory
        '
        Me.lstWicCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstWicCategory.Name = "lstWicCategory"
        Me.lstWicCategory.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstWicCategory.TabIndex = 0
        Me.lstWicCategory.Tag = "WIC Category"
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtlAddressLabels.Location = New System.Drawing.Point(0, 304)
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(408, 136)
        Me.CtlAddressLabels.TabIndex = 2
        '
        'frmGenerateLabels
        '
        Me.ClientSize = New System.Drawing.Size(408, 560)
        Me.Controls.Add(Me.CtlAddressLabels)
        Me.Controls.Add(Me.grpWicCategory)
        Me.Controls.Add(Me.CtlAvailableClinics)
        Me.Name = "frmGenerateLabels"
        Me.Text = "Generate Labels"
        Me.Controls.SetChildIndex(Me.CtlAvailableClinics, 0)
        Me.Controls.SetChildIndex(Me.grpWicCategory, 0)
        Me.Controls.SetChildIndex(Me.CtlAddressLabels, 0)
        Me.grpWicCategory.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
