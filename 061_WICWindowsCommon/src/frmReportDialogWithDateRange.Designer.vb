<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithDateRange
    Inherits WIC.Windows.Common.frmReportDialogWithDestination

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents grpDateRange As System.Windows.Forms.GroupBox
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents lblToDate As System.Windows.Forms.Label
    Public WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents CtlAvailableClinics As WIC.Windows.Common.ctlAvailableClinics

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpDateRange = New System.Windows.Forms.GroupBox
        Me.lblFrom = New System.Windows.Forms.Label
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.lblToDate = New System.Windows.Forms.Label
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.CtlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics
        Me.grpDateRange.SuspendLayout()
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.lblFrom)
        Me.grpDateRange.Controls.Add(Me.uccFrom)
        Me.grpDateRange.Controls.Add(Me.lblToDate)
        Me.grpDateRange.Controls.Add(Me.uccTo)
        Me.grpDateRange.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpDateRange.Location = New System.Drawing.Point(0, 0)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(408, 48)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "Date Range"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 16)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(40, 21)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFrom
        '
        Me.uccFrom.Format = "MM/dd/yyyy"
        Me.uccFrom.Location = New System.Drawing.Point(56, 16)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(100, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From"
        Me.uccFrom.Value = Nothing
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(176, 16)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(24, 21)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "To"
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccTo
        '
        Me.uccTo.Format = "MM/dd/yyyy"
        Me.uccTo.Location = New System.Drawing.Point(208, 16)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(100, 21)
        Me.uccTo.TabIndex = 3
        Me.uccTo.Tag = "To"
        Me.uccTo.Value = Nothing
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtlAvailableClinics.Location = New System.Drawing.Point(0, 0)
        Me.CtlAvailableClinics.Name = "CtlAvailableClinics"
        Me.CtlAvailableClinics.Size = New System.Drawing.Size(408, 192)
        Me.CtlAvailableClinics.TabIndex = 0
        Me.CtlAvailableClinics.Tag = "Clinic(s)"
        Me.CtlAvailableClinics.Visible = False
        '
        'frmReportDialogWithDateRange
        '
        Me.ClientSize = New System.Drawing.Size(408, 368)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.CtlAvailableClinics)
        Me.Name = "frmReportDialogWithDateRange"
        Me.ShowNoticeType = False
        Me.Controls.SetChildIndex(Me.CtlAvailableClinics, 0)
        Me.Controls.SetChildIndex(Me.grpDateRange, 0)
        Me.grpDateRange.ResumeLayout(False)
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
