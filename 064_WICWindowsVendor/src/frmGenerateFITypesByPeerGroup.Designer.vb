<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateFITypesByPeerGroup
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CtlDateRange = New WIC.Windows.Common.ctlDateRange()
        Me.grpDateRange = New System.Windows.Forms.GroupBox()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.grpReportDestination = New WIC.Windows.Common.GroupBox(Me.components)
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestinationWithExcel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpReportBy = New System.Windows.Forms.GroupBox()
        Me.rbReportByTotalAmount = New System.Windows.Forms.RadioButton()
        Me.rbReportByAverageAmount = New System.Windows.Forms.RadioButton()
        Me.rbReportByTotalNumber = New System.Windows.Forms.RadioButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpDateRange.SuspendLayout()
        Me.grpReportDestination.SuspendLayout()
        Me.grpReportBy.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlDateRange
        '
        Me.CtlDateRange.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
        Me.CtlDateRange.Location = New System.Drawing.Point(114, 16)
        Me.CtlDateRange.Name = "CtlDateRange"
        Me.CtlDateRange.Size = New System.Drawing.Size(267, 32)
        Me.CtlDateRange.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
        Me.CtlDateRange.TabIndex = 0
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.CtlDateRange)
        Me.grpDateRange.Location = New System.Drawing.Point(60, 114)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(391, 54)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(74, 18)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 16)
        Me.lblFrom.TabIndex = 1
        Me.lblFrom.Text = "From"
        '
        'grpReportDestination
        '
        Me.grpReportDestination.Controls.Add(Me.CtlReportDestination)
        Me.grpReportDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportDestination.Location = New System.Drawing.Point(60, 174)
        Me.grpReportDestination.Name = "grpReportDestination"
        Me.grpReportDestination.Size = New System.Drawing.Size(391, 89)
        Me.grpReportDestination.TabIndex = 2
        Me.grpReportDestination.TabStop = False
        Me.grpReportDestination.Text = "Report Destination"
        Me.CtlReportDestination.grpReportDestination = Me.grpReportDestination
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(-8, -8)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.ExcelFile
        Me.CtlReportDestination.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlReportDestination.Size = New System.Drawing.Size(407, 105)
        Me.CtlReportDestination.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(296, 277)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(376, 277)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.rbReportByTotalAmount)
        Me.grpReportBy.Controls.Add(Me.rbReportByAverageAmount)
        Me.grpReportBy.Controls.Add(Me.rbReportByTotalNumber)
        Me.grpReportBy.Location = New System.Drawing.Point(60, 12)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(391, 96)
        Me.grpReportBy.TabIndex = 0
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report By"
        '
        'rbReportByTotalAmount
        '
        Me.rbReportByTotalAmount.AutoSize = True
        Me.rbReportByTotalAmount.Location = New System.Drawing.Point(59, 65)
        Me.rbReportByTotalAmount.Name = "rbReportByTotalAmount"
        Me.rbReportByTotalAmount.Size = New System.Drawing.Size(211, 17)
        Me.rbReportByTotalAmount.TabIndex = 5
        Me.rbReportByTotalAmount.TabStop = True
        Me.rbReportByTotalAmount.Text = "Total Amount Paid for Food Instruments"
        Me.rbReportByTotalAmount.UseVisualStyleBackColor = True
        '
        'rbReportByAverageAmount
        '
        Me.rbReportByAverageAmount.AutoSize = True
        Me.rbReportByAverageAmount.Location = New System.Drawing.Point(59, 42)
        Me.rbReportByAverageAmount.Name = "rbReportByAverageAmount"
        Me.rbReportByAverageAmount.Size = New System.Drawing.Size(227, 17)
        Me.rbReportByAverageAmount.TabIndex = 3
        Me.rbReportByAverageAmount.Text = "Average Amount Paid for Food Instruments"
        Me.rbReportByAverageAmount.UseVisualStyleBackColor = True
        '
        'rbReportByTotalNumber
        '
        Me.rbReportByTotalNumber.AutoSize = True
        Me.rbReportByTotalNumber.Checked = True
        Me.rbReportByTotalNumber.Location = New System.Drawing.Point(59, 19)
        Me.rbReportByTotalNumber.Name = "rbReportByTotalNumber"
        Me.rbReportByTotalNumber.Size = New System.Drawing.Size(209, 17)
        Me.rbReportByTotalNumber.TabIndex = 1
        Me.rbReportByTotalNumber.TabStop = True
        Me.rbReportByTotalNumber.Text = "Total Number of Food Instruments Paid"
        Me.rbReportByTotalNumber.UseVisualStyleBackColor = True
        '
        'frmGenerateFITypesByPeerGroup
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(515, 312)
        Me.Controls.Add(Me.grpReportBy)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.grpReportDestination)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerateFITypesByPeerGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpDateRange.ResumeLayout(False)
        Me.grpReportDestination.ResumeLayout(False)
        Me.grpReportBy.ResumeLayout(False)
        Me.grpReportBy.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CtlDateRange As WIC.Windows.Common.ctlDateRange
    Public WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents grpReportDestination As WIC.Windows.Common.GroupBox
    Public WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestinationWithExcel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Friend WithEvents rbReportByTotalAmount As System.Windows.Forms.RadioButton
    Friend WithEvents rbReportByAverageAmount As System.Windows.Forms.RadioButton
    Friend WithEvents rbReportByTotalNumber As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
