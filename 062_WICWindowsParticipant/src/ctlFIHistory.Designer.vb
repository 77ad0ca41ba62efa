Imports Infragistics.Win.UltraWinTree

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlFIHistory
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpChecksHistory = New System.Windows.Forms.GroupBox
        Me.tvFIHistory = New Infragistics.Win.UltraWinTree.UltraTree
        Me.btnShowDetails = New System.Windows.Forms.Button
        Me.btnPrintOrder = New System.Windows.Forms.Button
        Me.btnPrintReceipt = New System.Windows.Forms.Button
        Me.grpReprint = New System.Windows.Forms.GroupBox
        Me.radHousehold = New System.Windows.Forms.RadioButton
        Me.radParticipant = New System.Windows.Forms.RadioButton
        Me.btnPrintShopping = New System.Windows.Forms.Button
        Me.btnReceiptConfirmation = New System.Windows.Forms.Button
        Me.grpChecksHistory.SuspendLayout()
        CType(Me.tvFIHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReprint.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpChecksHistory
        '
        Me.grpChecksHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpChecksHistory.Controls.Add(Me.tvFIHistory)
        Me.grpChecksHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChecksHistory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpChecksHistory.Location = New System.Drawing.Point(8, 8)
        Me.grpChecksHistory.Name = "grpChecksHistory"
        Me.grpChecksHistory.Size = New System.Drawing.Size(736, 300)
        Me.grpChecksHistory.TabIndex = 1
        Me.grpChecksHistory.TabStop = False
        Me.grpChecksHistory.Text = "Benefits History"
        '
        'tvFIHistory
        '
        Me.tvFIHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvFIHistory.Location = New System.Drawing.Point(9, 19)
        Me.tvFIHistory.Name = "tvFIHistory"
        Override1.Multiline = Infragistics.Win.DefaultableBoolean.[True]
        Me.tvFIHistory.Override = Override1
        Me.tvFIHistory.Size = New System.Drawing.Size(716, 269)
        Me.tvFIHistory.TabIndex = 3
        Me.tvFIHistory.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.tvFIHistory.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnShowDetails
        '
        Me.btnShowDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowDetails.Enabled = False
        Me.btnShowDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShowDetails.Location = New System.Drawing.Point(658, 331)
        Me.btnShowDetails.Name = "btnShowDetails"
        Me.btnShowDetails.Size = New System.Drawing.Size(75, 23)
        Me.btnShowDetails.TabIndex = 21
        Me.btnShowDetails.Text = "&Show Details"
        '
        'btnPrintOrder
        '
        Me.btnPrintOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintOrder.Enabled = False
        Me.btnPrintOrder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintOrder.Location = New System.Drawing.Point(8, 331)
        Me.btnPrintOrder.Name = "btnPrintOrder"
        Me.btnPrintOrder.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintOrder.TabIndex = 3
        Me.btnPrintOrder.Text = "Print &Order"
        '
        'btnPrintReceipt
        '
        Me.btnPrintReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintReceipt.Enabled = False
        Me.btnPrintReceipt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrintReceipt.Location = New System.Drawing.Point(97, 331)
        Me.btnPrintReceipt.Name = "btnPrintReceipt"
        Me.btnPrintReceipt.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintReceipt.TabIndex = 4
        Me.btnPrintReceipt.Text = "Print &Receipt"
        '
        'grpReprint
        '
        Me.grpReprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpReprint.Controls.Add(Me.radHousehold)
        Me.grpReprint.Controls.Add(Me.radParticipant)
        Me.grpReprint.Controls.Add(Me.btnPrintShopping)
        Me.grpReprint.Location = New System.Drawing.Point(355, 314)
        Me.grpReprint.Name = "grpReprint"
        Me.grpReprint.Size = New System.Drawing.Size(291, 49)
        Me.grpReprint.TabIndex = 11
        Me.grpReprint.TabStop = False
        Me.grpReprint.Text = "Reprint Shopping List"
        '
        'radHousehold
        '
        Me.radHousehold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radHousehold.AutoSize = True
        Me.radHousehold.Enabled = False
        Me.radHousehold.Location = New System.Drawing.Point(11, 20)
        Me.radHousehold.Name = "radHousehold"
        Me.radHousehold.Size = New System.Drawing.Size(76, 17)
        Me.radHousehold.TabIndex = 12
        Me.radHousehold.TabStop = True
        Me.radHousehold.Text = "Household"
        Me.radHousehold.UseVisualStyleBackColor = True
        '
        'radParticipant
        '
        Me.radParticipant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radParticipant.AutoSize = True
        Me.radParticipant.Enabled = False
        Me.radParticipant.Location = New System.Drawing.Point(97, 20)
        Me.radParticipant.Name = "radParticipant"
        Me.radParticipant.Size = New System.Drawing.Size(97, 17)
        Me.radParticipant.TabIndex = 13
        Me.radParticipant.TabStop = True
        Me.radParticipant.Text = "Participant only"
        Me.radParticipant.UseVisualStyleBackColor = True
        '
        'btnPrintShopping
        '
        Me.btnPrintShopping.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintShopping.Enabled = False
        Me.btnPrintShopping.Location = New System.Drawing.Point(205, 17)
        Me.btnPrintShopping.Name = "btnPrintShopping"
        Me.btnPrintShopping.Size = New System.Drawing.Size(75, 23)
        Me.btnPrintShopping.TabIndex = 14
        Me.btnPrintShopping.Text = "&Print"
        Me.btnPrintShopping.UseVisualStyleBackColor = True
        '
        'btnReceiptConfirmation
        '
        Me.btnReceiptConfirmation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReceiptConfirmation.Enabled = False
        Me.btnReceiptConfirmation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReceiptConfirmation.Location = New System.Drawing.Point(187, 331)
        Me.btnReceiptConfirmation.Name = "btnReceiptConfirmation"
        Me.btnReceiptConfirmation.Size = New System.Drawing.Size(120, 23)
        Me.btnReceiptConfirmation.TabIndex = 22
        Me.btnReceiptConfirmation.Text = "&Receipt Confirmation"
        Me.btnReceiptConfirmation.UseVisualStyleBackColor = True
        '
        'ctlFIHistory
        '
        Me.Controls.Add(Me.btnReceiptConfirmation)
        Me.Controls.Add(Me.grpReprint)
        Me.Controls.Add(Me.btnPrintReceipt)
        Me.Controls.Add(Me.btnPrintOrder)
        Me.Controls.Add(Me.btnShowDetails)
        Me.Controls.Add(Me.grpChecksHistory)
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Benefits_History_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlFIHistory"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(752, 373)
        Me.grpChecksHistory.ResumeLayout(False)
        CType(Me.tvFIHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReprint.ResumeLayout(False)
        Me.grpReprint.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpChecksHistory As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrintOrder As System.Windows.Forms.Button
    Friend WithEvents btnPrintReceipt As System.Windows.Forms.Button
    Friend WithEvents grpReprint As System.Windows.Forms.GroupBox
    Friend WithEvents radHousehold As System.Windows.Forms.RadioButton
    Friend WithEvents radParticipant As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrintShopping As System.Windows.Forms.Button
    Private WithEvents tvFIHistory As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents btnReceiptConfirmation As System.Windows.Forms.Button
    Friend WithEvents btnShowDetails As System.Windows.Forms.Button


End Class
