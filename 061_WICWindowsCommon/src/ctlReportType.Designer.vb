Partial Public Class ctlReportType
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents grpReportBy As System.Windows.Forms.GroupBox
    Public WithEvents radSummary As System.Windows.Forms.RadioButton
    Public WithEvents radDetail As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpReportBy = New System.Windows.Forms.GroupBox
        Me.radSummary = New System.Windows.Forms.RadioButton
        Me.radDetail = New System.Windows.Forms.RadioButton
        Me.grpReportBy.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReportBy
        '
        Me.grpReportBy.Controls.Add(Me.radSummary)
        Me.grpReportBy.Controls.Add(Me.radDetail)
        Me.grpReportBy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpReportBy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReportBy.Location = New System.Drawing.Point(0, 0)
        Me.grpReportBy.Name = "grpReportBy"
        Me.grpReportBy.Size = New System.Drawing.Size(200, 72)
        Me.grpReportBy.TabIndex = 10
        Me.grpReportBy.TabStop = False
        Me.grpReportBy.Text = "Report Type"
        '
        'radSummary
        '
        Me.radSummary.AllowDrop = True
        Me.radSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSummary.Location = New System.Drawing.Point(80, 20)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(72, 24)
        Me.radSummary.TabIndex = 1
        Me.radSummary.Text = "Summary"
        '
        'radDetail
        '
        Me.radDetail.Checked = True
        Me.radDetail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDetail.Location = New System.Drawing.Point(16, 20)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(52, 24)
        Me.radDetail.TabIndex = 0
        Me.radDetail.TabStop = True
        Me.radDetail.Text = "Detail"
        '
        'ctlReportType
        '
        Me.Controls.Add(Me.grpReportBy)
        Me.Name = "ctlReportType"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(200, 72)
        Me.grpReportBy.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
