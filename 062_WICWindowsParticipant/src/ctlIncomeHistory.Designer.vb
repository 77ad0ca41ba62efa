<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ctlIncomeHistory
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

    Public WithEvents tvIncomeContacts As System.Windows.Forms.TreeView

    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvIncomeContacts = New System.Windows.Forms.TreeView
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'tvIncomeContacts
        '
        Me.tvIncomeContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvIncomeContacts.HideSelection = False
        Me.tvIncomeContacts.Location = New System.Drawing.Point(5, 5)
        Me.tvIncomeContacts.Name = "tvPrevIncomeContacts"
        Me.tvIncomeContacts.Size = New System.Drawing.Size(174, 142)
        Me.tvIncomeContacts.TabIndex = 1
        '
        'ctlIncomeHistory
        '
        Me.Controls.Add(Me.tvIncomeContacts)
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Income_History_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlIncomeHistory"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(184, 152)
        Me.ResumeLayout(False)

    End Sub
End Class
