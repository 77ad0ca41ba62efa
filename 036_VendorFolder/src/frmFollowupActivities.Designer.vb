<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupActivities
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblDateOfActivity As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpFollowupActivityType As System.Windows.Forms.GroupBox
    Friend WithEvents lvwFollowupActivityType As System.Windows.Forms.ListView
    Friend WithEvents uccDateOfActivity As WIC.Windows.Common.CalendarControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFollowupActivities))
        Me.lblDateOfActivity = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpFollowupActivityType = New System.Windows.Forms.GroupBox()
        Me.lvwFollowupActivityType = New System.Windows.Forms.ListView()
        Me.uccDateOfActivity = New WIC.Windows.Common.CalendarControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpFollowupActivityType.SuspendLayout()
        CType(Me.uccDateOfActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDateOfActivity
        '
        Me.lblDateOfActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDateOfActivity.Location = New System.Drawing.Point(12, 374)
        Me.lblDateOfActivity.Name = "lblDateOfActivity"
        Me.lblDateOfActivity.Size = New System.Drawing.Size(80, 23)
        Me.lblDateOfActivity.TabIndex = 1
        Me.lblDateOfActivity.Text = "Date of Activity"
        Me.lblDateOfActivity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(434, 427)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(514, 427)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'grpFollowupActivityType
        '
        Me.grpFollowupActivityType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFollowupActivityType.Controls.Add(Me.lvwFollowupActivityType)
        Me.grpFollowupActivityType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFollowupActivityType.Location = New System.Drawing.Point(8, 4)
        Me.grpFollowupActivityType.Name = "grpFollowupActivityType"
        Me.grpFollowupActivityType.Size = New System.Drawing.Size(586, 363)
        Me.grpFollowupActivityType.TabIndex = 1
        Me.grpFollowupActivityType.TabStop = False
        Me.grpFollowupActivityType.Text = "Follow-up Activity Type"
        '
        'lvwFollowupActivityType
        '
        Me.lvwFollowupActivityType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwFollowupActivityType.HideSelection = False
        Me.lvwFollowupActivityType.MultiSelect = False
        Me.lvwFollowupActivityType.Location = New System.Drawing.Point(8, 16)
        Me.lvwFollowupActivityType.Name = "lvwFollowupActivityType"
        Me.lvwFollowupActivityType.Size = New System.Drawing.Size(566, 339)
        Me.lvwFollowupActivityType.TabIndex = 2
        Me.lvwFollowupActivityType.Tag = "FollowupActivity"
        Me.lvwFollowupActivityType.UseCompatibleStateImageBehavior = False
        '
        'uccDateOfActivity
        '
        Me.uccDateOfActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uccDateOfActivity.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfActivity.DateButtons.Add(DateButton1)
        Me.uccDateOfActivity.Location = New System.Drawing.Point(96, 375)
        Me.uccDateOfActivity.Name = "uccDateOfActivity"
        Me.uccDateOfActivity.Tag = "DateofActivity"
        Me.uccDateOfActivity.NonAutoSizeHeight = 23
        Me.uccDateOfActivity.NullDateLabel = ""
        Me.uccDateOfActivity.Size = New System.Drawing.Size(88, 21)
        Me.uccDateOfActivity.TabIndex = 3
        Me.uccDateOfActivity.Value = resources.GetObject("uccDateOfActivity.Value")
        '
        'frmFollowupActivities
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(604, 463)
        Me.Controls.Add(Me.uccDateOfActivity)
        Me.Controls.Add(Me.grpFollowupActivityType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDateOfActivity)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Follow-up_Activities_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(518, 424)
        Me.Name = "frmFollowupActivities"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Follow-up Activities"
        Me.grpFollowupActivityType.ResumeLayout(False)
        CType(Me.uccDateOfActivity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
