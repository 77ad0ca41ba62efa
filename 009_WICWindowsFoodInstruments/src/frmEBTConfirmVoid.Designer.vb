<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTConfirmVoid
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents dgItems As WIC.Windows.Common.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxVoidReason As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgItems = New WIC.Windows.Common.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnok = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbxVoidReason = New System.Windows.Forms.ComboBox
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgItems)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(600, 296)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EBT Food Instruments to be Voided"
        '
        'dgItems
        '
        Me.dgItems.AllowNavigation = False
        Me.dgItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgItems.CaptionVisible = False
        Me.dgItems.DataMember = ""
        Me.dgItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgItems.Location = New System.Drawing.Point(8, 16)
        Me.dgItems.Mode = WIC.Windows.Common.SelectionMode.None
        Me.dgItems.Name = "dgItems"
        Me.dgItems.RowHeadersVisible = False
        Me.dgItems.Size = New System.Drawing.Size(584, 272)
        Me.dgItems.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(528, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnok
        '
        Me.btnok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnok.Location = New System.Drawing.Point(448, 360)
        Me.btnok.Name = "btnok"
        Me.btnok.TabIndex = 4
        Me.btnok.Text = "OK"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(40, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Reason for Voiding"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxVoidReason
        '
        Me.cbxVoidReason.Location = New System.Drawing.Point(144, 320)
        Me.cbxVoidReason.Name = "cbxVoidReason"
        Me.cbxVoidReason.Size = New System.Drawing.Size(280, 21)
        Me.cbxVoidReason.TabIndex = 6
        Me.cbxVoidReason.Text = "ComboBox1"
        '
        'frmEBTConfirmVoid
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 392)
        Me.Controls.Add(Me.cbxVoidReason)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTConfirmVoid"
        Me.Text = " Confirm EBT Food Instruments to Void - EBT Account - "
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
