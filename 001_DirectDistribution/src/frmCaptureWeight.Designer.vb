<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaptureWeight
#Region "Windows Form Designer generated code "
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblItemDescription As System.Windows.Forms.Label
    Friend WithEvents lblItemDescriptionValue As System.Windows.Forms.Label
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblItemDescription = New System.Windows.Forms.Label
        Me.lblItemDescriptionValue = New System.Windows.Forms.Label
        Me.lblWeight = New System.Windows.Forms.Label
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblItemDescription
        '
        Me.lblItemDescription.Location = New System.Drawing.Point(12, 15)
        Me.lblItemDescription.Name = "lblItemDescription"
        Me.lblItemDescription.Size = New System.Drawing.Size(80, 16)
        Me.lblItemDescription.Text = "Item:"
        '
        'lblItemDescriptionValue
        '
        Me.lblItemDescriptionValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblItemDescriptionValue.Location = New System.Drawing.Point(98, 15)
        Me.lblItemDescriptionValue.Name = "lblItemDescriptionValue"
        Me.lblItemDescriptionValue.Size = New System.Drawing.Size(230, 16)
        '
        'lblWeight
        '
        Me.lblWeight.Location = New System.Drawing.Point(12, 43)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.Size = New System.Drawing.Size(80, 16)
        Me.lblWeight.Text = "Weight:"
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(98, 40)
        Me.txtWeight.MaxLength = 8
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(80, 20)
        Me.txtWeight.TabIndex = 0
        Me.txtWeight.Tag = "Weight"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(172, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(253, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'frmCaptureWeight
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(340, 110)
        Me.Controls.Add(Me.lblItemDescription)
        Me.Controls.Add(Me.lblItemDescriptionValue)
        Me.Controls.Add(Me.lblWeight)
        Me.Controls.Add(Me.txtWeight)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCaptureWeight"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Capture Weight"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
