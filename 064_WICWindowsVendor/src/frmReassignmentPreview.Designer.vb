<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReassignmentPreview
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

    Public WithEvents tvReassign As WicTreeView
    Friend WithEvents grpEventLog As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents lblContractDateRange As WIC.Windows.Common.LabelControl
    Friend WithEvents cboContractDateRange As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblContractPeriodDateRangeData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.grpEventLog = New WIC.Windows.Common.GroupBoxControl()
        Me.lblContractPeriodDateRangeData = New WIC.Windows.Common.ValueLabelControl()
        Me.lblContractDateRange = New WIC.Windows.Common.LabelControl()
        Me.cboContractDateRange = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.tvReassign = New WicTreeView()
        Me.grpEventLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnCancel.Image = Nothing
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(418, 394)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpEventLog
        '
        Me.grpEventLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEventLog.Controls.Add(Me.cboContractDateRange)
        Me.grpEventLog.Controls.Add(Me.lblContractPeriodDateRangeData)
        Me.grpEventLog.Controls.Add(Me.lblContractDateRange)
        Me.grpEventLog.Controls.Add(Me.tvReassign)
        Me.grpEventLog.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.grpEventLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpEventLog.Location = New System.Drawing.Point(18, 13)
        Me.grpEventLog.Name = "grpEventLog"
        Me.grpEventLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpEventLog.Size = New System.Drawing.Size(474, 366)
        Me.grpEventLog.TabIndex = 1
        Me.grpEventLog.Text = "Event Log"
        '
        'lblContractPeriodDateRangeData
        '
        Me.lblContractPeriodDateRangeData.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblContractPeriodDateRangeData.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblContractPeriodDateRangeData.Location = New System.Drawing.Point(151, 23)
        Me.lblContractPeriodDateRangeData.Name = "lblContractPeriodDateRangeData"
        Me.lblContractPeriodDateRangeData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContractPeriodDateRangeData.Size = New System.Drawing.Size(304, 20)
        Me.lblContractPeriodDateRangeData.TabIndex = 21
        Me.lblContractPeriodDateRangeData.Text = "lblContractPeriodDateRangeData"
        Me.lblContractPeriodDateRangeData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContractDateRange
        '
        Me.lblContractDateRange.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.lblContractDateRange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblContractDateRange.Location = New System.Drawing.Point(20, 23)
        Me.lblContractDateRange.Name = "lblContractDateRange"
        Me.lblContractDateRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContractDateRange.Size = New System.Drawing.Size(124, 20)
        Me.lblContractDateRange.TabIndex = 20
        Me.lblContractDateRange.Text = "Contract Period"
        Me.lblContractDateRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboContractDateRange
        '
        Me.cboContractDateRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContractDateRange.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboContractDateRange.Location = New System.Drawing.Point(150, 22)
        Me.cboContractDateRange.Name = "cboContractDateRange"
        Me.cboContractDateRange.Size = New System.Drawing.Size(210, 21)
        Me.cboContractDateRange.TabIndex = 1
        '
        'tvReassign
        '
        Me.tvReassign.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvReassign.HideSelection = False
        Me.tvReassign.Indent = 19
        Me.tvReassign.Location = New System.Drawing.Point(20, 61)
        Me.tvReassign.Name = "tvReassign"
        Me.tvReassign.SelectedNode = Nothing
        Me.tvReassign.Size = New System.Drawing.Size(435, 286)
        Me.tvReassign.TabIndex = 2
        Me.tvReassign.VendorEvents = Nothing
        '
        'frmReassignmentPreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(508, 432)
        Me.Controls.Add(Me.grpEventLog)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(501, 446)
        Me.Name = "frmReassignmentPreview"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview"
        Me.grpEventLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
