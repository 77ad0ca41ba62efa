<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHouseholdHistoryRepresentative
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpHouseholdHistory = New WIC.Windows.Common.GroupBox(components)
        Me.dgHouseholdHistory = New WIC.Windows.Common.DataGrid()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpHouseholdHistory.SuspendLayout()
        CType(Me.dgHouseholdHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpHouseholdHistory
        '
        Me.grpHouseholdHistory.Controls.Add(Me.dgHouseholdHistory)
        Me.grpHouseholdHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdHistory.Location = New System.Drawing.Point(13, 13)
        Me.grpHouseholdHistory.Name = "grpHouseholdHistory"
        Me.grpHouseholdHistory.Size = New System.Drawing.Size(540, 255)
        Me.grpHouseholdHistory.TabIndex = 0
        Me.grpHouseholdHistory.TabStop = False
        Me.grpHouseholdHistory.Text = "Household Representative History"
        '
        'dgHouseholdHistory
        '
        Me.dgHouseholdHistory.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgHouseholdHistory.CaptionVisible = False
        Me.dgHouseholdHistory.DataMember = ""
        Me.dgHouseholdHistory.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHouseholdHistory.Location = New System.Drawing.Point(8, 16)
        Me.dgHouseholdHistory.Mode = WIC.Windows.Common.SelectionMode.Hybrid
        Me.dgHouseholdHistory.Name = "dgHouseholdHistory"
        Me.dgHouseholdHistory.Size = New System.Drawing.Size(526, 233)
        Me.dgHouseholdHistory.TabIndex = 0
        Me.dgHouseholdHistory.Tag = "HouseholdHistory"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(433, 275)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'frmHouseholdHistoryRepresentative
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(565, 309)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpHouseholdHistory)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHouseholdHistoryRepresentative"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Household Representative History"
        Me.grpHouseholdHistory.ResumeLayout(False)
        CType(Me.dgHouseholdHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpHouseholdHistory As WIC.Windows.Common.GroupBox
    Friend WithEvents dgHouseholdHistory As WIC.Windows.Common.DataGrid
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
