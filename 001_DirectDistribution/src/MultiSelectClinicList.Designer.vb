<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultiSelectClinicList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ctlList = New System.Windows.Forms.ListBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ctlList
        '
        Me.ctlList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlList.DisplayMember = "ClinicName"
        Me.ctlList.IntegralHeight = False
        Me.ctlList.Location = New System.Drawing.Point(0, 0)
        Me.ctlList.Name = "ctlList"
        Me.ctlList.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ctlList.Size = New System.Drawing.Size(164, 100)
        Me.ctlList.Sorted = True
        Me.ctlList.TabIndex = 0
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(16, 45)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(240, 48)
        Me.lblHeader.TabIndex = 1
        Me.lblHeader.Text = "Clinic"
        '
        'MultiSelectClinicList
        '
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Controls.Add(Me.ctlList)
        Me.Name = "MultiSelectClinicList"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ctlList As System.Windows.Forms.ListBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
End Class
