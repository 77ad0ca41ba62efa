<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCpaReview
    Inherits DRALENIA.BPDS.Windows.Forms.Form

'Form overrides dispose to clean up the component list.
<System.Diagnostics.DebuggerNonUserCode()> _
Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
    End If
    MyBase.Dispose(disposing)
End Sub

'Required by the Windows Form Designer
Private components As System.ComponentModel.IContainer

'NOTE: The following procedure is required by the Windows Form Designer
'It can be modified using the Windows Form Designer.  
'Do not modify it using the code editor.
Friend WithEvents btnClose As System.Windows.Forms.Button
Friend WithEvents grpCpaReviewList As WIC.Windows.Common.GroupBox
Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
Friend WithEvents dgCpaReviewList As WIC.Windows.Common.DataGrid
<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.dgCpaReviewList = New WIC.Windows.Common.DataGrid
    Me.btnClose = New System.Windows.Forms.Button
    Me.grpCpaReviewList = New WIC.Windows.Common.GroupBox(Me.components)
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    CType(Me.dgCpaReviewList, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.grpCpaReviewList.SuspendLayout()
    Me.SuspendLayout()
    '
    'dgCpaReviewList
    '
    Me.dgCpaReviewList.AllowNavigation = False
    Me.dgCpaReviewList.BackgroundColor = System.Drawing.SystemColors.Window
    Me.dgCpaReviewList.CaptionVisible = False
    Me.dgCpaReviewList.CausesValidation = False
    Me.dgCpaReviewList.DataMember = ""
    Me.dgCpaReviewList.HeaderForeColor = System.Drawing.SystemColors.ControlText
    Me.dgCpaReviewList.Location = New System.Drawing.Point(8, 16)
    Me.dgCpaReviewList.Mode = WIC.Windows.Common.SelectionMode.[Single]
    Me.dgCpaReviewList.Name = "dgCpaReviewList"
    Me.dgCpaReviewList.Size = New System.Drawing.Size(455, 220)
    Me.dgCpaReviewList.TabIndex = 1
    '
    'btnClose
    '
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnClose.Location = New System.Drawing.Point(403, 264)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(75, 23)
    Me.btnClose.TabIndex = 2
    Me.btnClose.Text = "Close"
    '
    'grpCpaReviewList
    '
    Me.grpCpaReviewList.Controls.Add(Me.dgCpaReviewList)
    Me.grpCpaReviewList.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.grpCpaReviewList.Location = New System.Drawing.Point(8, 12)
    Me.grpCpaReviewList.Name = "grpCpaReviewList"
    Me.grpCpaReviewList.Size = New System.Drawing.Size(469, 244)
    Me.grpCpaReviewList.TabIndex = 3
    Me.grpCpaReviewList.TabStop = False
    Me.grpCpaReviewList.Text = "This participant needs to see the CPA for the following reasons"
    '
    'frmCpaReview
    '
    Me.AcceptButton = Me.btnClose
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(485, 295)
    Me.Controls.Add(Me.grpCpaReviewList)
    Me.Controls.Add(Me.btnClose)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.HelpProvider1.SetHelpKeyword(Me, "Common\CPA_Review__SCREEN.htm")
    Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCpaReview"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.TopMost = True
    CType(Me.dgCpaReviewList, System.ComponentModel.ISupportInitialize).EndInit()
    Me.grpCpaReviewList.ResumeLayout(False)
    Me.ResumeLayout(False)

End Sub

End Class
