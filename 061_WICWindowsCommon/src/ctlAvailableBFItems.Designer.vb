<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAvailableBFItems
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpBFItems As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected WithEvents lstBreastfeeding As System.Windows.Forms.ListBox
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Me.grpBFItems = New System.Windows.Forms.GroupBox
        Me.lstBreastfeeding = New System.Windows.Forms.ListBox
        Me.grpBFItems.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBFItems
        '
        Me.grpBFItems.Controls.Add(Me.lstBreastfeeding)
        Me.grpBFItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBFItems.Location = New System.Drawing.Point(8, 0)
        Me.grpBFItems.Name = "grpBFItems"
        Me.grpBFItems.Size = New System.Drawing.Size(392, 176)
        Me.grpBFItems.TabIndex = 0
        Me.grpBFItems.TabStop = False
        Me.grpBFItems.Text = "Breastfeeding Item(s)"
        '
        'lstBreastfeeding
        '
        Me.lstBreastfeeding.Location = New System.Drawing.Point(10, 16)
        Me.lstBreastfeeding.Name = "lstBreastfeeding"
        Me.lstBreastfeeding.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstBreastfeeding.Size = New System.Drawing.Size(372, 147)
        Me.lstBreastfeeding.TabIndex = 2
        Me.lstBreastfeeding.Tag = "BFItem(s)"
        '
        'ctlAvailableBFItems
        '
        Me.Controls.Add(Me.grpBFItems)
        Me.Name = "ctlAvailableBFItems"
        Me.Size = New System.Drawing.Size(408, 184)
        Me.Tag = "BFItem(s)"
        Me.grpBFItems.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
