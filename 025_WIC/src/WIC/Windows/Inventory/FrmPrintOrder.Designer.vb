Namespace WIC.Windows.Inventory
Partial Class frmPrintOrder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNoOfCopies As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Protected WithEvents nudCopies As WIC.Windows.Common.UltraMaskedEditControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblNoOfCopies = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.nudCopies = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(96, 51)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(176, 51)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'lblNoOfCopies
        '
        Me.lblNoOfCopies.Location = New System.Drawing.Point(31, 19)
        Me.lblNoOfCopies.Name = "lblNoOfCopies"
        Me.lblNoOfCopies.Size = New System.Drawing.Size(136, 16)
        Me.lblNoOfCopies.TabIndex = 0
        Me.lblNoOfCopies.Text = "Number of Copies to Print "
        '
        'nudCopies
        '
        Me.nudCopies.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.nudCopies.InputMask = "nn"
        Me.nudCopies.Location = New System.Drawing.Point(176, 16)
        Me.nudCopies.MaxValue = 101
        Me.nudCopies.MinValue = 1
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.nudCopies.Size = New System.Drawing.Size(48, 20)
        Me.nudCopies.SpinButtonDisplayStyle = Infragistics.Win.SpinButtonDisplayStyle.OnRight
        Me.nudCopies.TabIndex = 10
        Me.nudCopies.Tag = "Copies"
        '
        'frmPrintOrder
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(266, 88)
        Me.Controls.Add(Me.nudCopies)
        Me.Controls.Add(Me.lblNoOfCopies)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "SO\Print_Order_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintOrder"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Order"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
