Imports WIC.Windows.Participant
Namespace Global.WIC.Windows.Participant
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardDiagnostics
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnResetPin = New System.Windows.Forms.Button
        Me.btnUnlockCard = New System.Windows.Forms.Button
        Me.lblCardStatusReason = New Infragistics.Win.Misc.UltraLabel
        Me.lblCardNumber = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblCardStatus = New Infragistics.Win.Misc.UltraLabel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnResetPin
        '
        Me.btnResetPin.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnResetPin.Location = New System.Drawing.Point(106, 99)
        Me.btnResetPin.Name = "btnResetPin"
        Me.btnResetPin.Size = New System.Drawing.Size(114, 23)
        Me.btnResetPin.TabIndex = 0
        Me.btnResetPin.Text = "&Reset PIN"
        Me.btnResetPin.UseVisualStyleBackColor = True
        '
        'btnUnlockCard
        '
        Me.btnUnlockCard.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUnlockCard.Location = New System.Drawing.Point(106, 128)
        Me.btnUnlockCard.Name = "btnUnlockCard"
        Me.btnUnlockCard.Size = New System.Drawing.Size(114, 23)
        Me.btnUnlockCard.TabIndex = 1
        Me.btnUnlockCard.Text = "&Unlock Card"
        Me.btnUnlockCard.UseVisualStyleBackColor = True
        '
        'lblCardStatusReason
        '
        Appearance7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardStatusReason.Appearance = Appearance7
        Me.lblCardStatusReason.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCardStatusReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardStatusReason.Location = New System.Drawing.Point(126, 60)
        Me.lblCardStatusReason.Name = "lblCardStatusReason"
        Me.lblCardStatusReason.Size = New System.Drawing.Size(197, 26)
        Me.lblCardStatusReason.TabIndex = 113
        '
        'lblCardNumber
        '
        Appearance6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardNumber.Appearance = Appearance6
        Me.lblCardNumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCardNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardNumber.Location = New System.Drawing.Point(99, 12)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(175, 18)
        Me.lblCardNumber.TabIndex = 112
        '
        'UltraLabel2
        '
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(20, 36)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(38, 18)
        Me.UltraLabel2.TabIndex = 111
        Me.UltraLabel2.Text = "Status"
        '
        'UltraLabel1
        '
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraLabel1.Appearance = Appearance5
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(81, 18)
        Me.UltraLabel1.TabIndex = 110
        Me.UltraLabel1.Text = "Card Number"
        '
        'UltraLabel3
        '
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraLabel3.Appearance = Appearance1
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(124, 36)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(78, 18)
        Me.UltraLabel3.TabIndex = 114
        Me.UltraLabel3.Text = "Status Reason"
        '
        'lblCardStatus
        '
        Appearance3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblCardStatus.Appearance = Appearance3
        Me.lblCardStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCardStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCardStatus.Location = New System.Drawing.Point(23, 60)
        Me.lblCardStatus.Name = "lblCardStatus"
        Me.lblCardStatus.Size = New System.Drawing.Size(75, 18)
        Me.lblCardStatus.TabIndex = 115
        '
        'frmCardDiagnostics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 180)
        Me.Controls.Add(Me.lblCardStatus)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.lblCardStatusReason)
        Me.Controls.Add(Me.lblCardNumber)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.btnUnlockCard)
        Me.Controls.Add(Me.btnResetPin)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(351, 218)
        Me.Name = "frmCardDiagnostics"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Card Diagnostics"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnResetPin As System.Windows.Forms.Button
    Friend WithEvents btnUnlockCard As System.Windows.Forms.Button
    Friend WithEvents lblCardStatusReason As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCardNumber As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblCardStatus As Infragistics.Win.Misc.UltraLabel
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
End Namespace
