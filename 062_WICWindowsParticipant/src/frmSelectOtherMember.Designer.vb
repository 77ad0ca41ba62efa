Partial Class frmSelectOtherMember
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "  Dispose  "
    '*******************************************************************************
    '*******************************************************************************
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "  Windows Form Designer generated code  "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgMembers As WIC.Windows.Common.DataGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblLabel As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpHHLDMembers As WIC.Windows.Common.GroupBox

    '*******************************************************************************
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    '*******************************************************************************
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.grpHHLDMembers = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgMembers = New WIC.Windows.Common.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblLabel = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpHHLDMembers.SuspendLayout()
        CType(Me.dgMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpHHLDMembers
        '
        Me.grpHHLDMembers.Controls.Add(Me.dgMembers)
        Me.grpHHLDMembers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHHLDMembers.Location = New System.Drawing.Point(8, 44)
        Me.grpHHLDMembers.Name = "grpHHLDMembers"
        Me.grpHHLDMembers.Size = New System.Drawing.Size(512, 200)
        Me.grpHHLDMembers.TabIndex = 0
        Me.grpHHLDMembers.TabStop = False
        Me.grpHHLDMembers.Text = "Household Members"
        '
        'dgMembers
        '
        Me.dgMembers.AllowNavigation = False
        Me.dgMembers.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgMembers.CaptionVisible = False
        Me.dgMembers.DataMember = ""
        Me.dgMembers.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMembers.Location = New System.Drawing.Point(8, 20)
        Me.dgMembers.Mode = WIC.Windows.Common.SelectionMode.Cell
        Me.dgMembers.Name = "dgMembers"
        Me.dgMembers.RowHeadersVisible = False
        Me.dgMembers.Size = New System.Drawing.Size(496, 164)
        Me.dgMembers.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(448, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(368, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'lblLabel
        '
        Me.lblLabel.Location = New System.Drawing.Point(16, 8)
        Me.lblLabel.Name = "lblLabel"
        Me.lblLabel.Size = New System.Drawing.Size(496, 28)
        Me.lblLabel.TabIndex = 3
        Me.lblLabel.Text = "The following household member(s) have not completed certification. Do you wish t" & _
        "o work with another household member?"
        '
        'frmSelectOtherMember
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(528, 293)
        Me.Controls.Add(Me.lblLabel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpHHLDMembers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Common\Work_with_Another_Household_Member_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectOtherMember"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Work With Another Household Member"
        Me.grpHHLDMembers.ResumeLayout(False)
        CType(Me.dgMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
