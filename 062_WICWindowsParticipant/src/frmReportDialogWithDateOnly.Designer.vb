<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithDateOnly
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

    Public WithEvents grpReportDate As System.Windows.Forms.GroupBox
    Public WithEvents lblReportDate As System.Windows.Forms.Label
    Public WithEvents uccReportDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents CtlAvailableClinics As WIC.Windows.Common.ctlAvailableClinics

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpReportDate = New System.Windows.Forms.GroupBox
        Me.lblReportDate = New System.Windows.Forms.Label
        Me.uccReportDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.CtlAvailableClinics = New WIC.Windows.Common.ctlAvailableClinics
        Me.grpReportDate.SuspendLayout()
        CType(Me.uccReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpReportDate
        '
        Me.grpReportDate.Controls.Add(Me.lblReportDate)
        Me.grpReportDate.Controls.Add(Me.uccReportDate)
        Me.grpReportDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpReportDate.Location = New System.Drawing.Point(0, 0)
        Me.grpReportDate.Name = "grpReportDate"
        Me.grpReportDate.Size = New System.Drawing.Size(408, 48)
        Me.grpReportDate.TabIndex = 1
        Me.grpReportDate.TabStop = False
        Me.grpReportDate.Text = "Report Date"
        '
        'lblReportDate
        '
        Me.lblReportDate.Location = New System.Drawing.Point(8, 16)
        Me.lblReportDate.Name = "lblReportDate"
        Me.lblReportDate.Size = New System.Drawing.Size(72, 21)
        Me.lblReportDate.TabIndex = 0
        Me.lblReportDate.Text = "Report Date"
        Me.lblReportDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccReportDate
        '
        Me.uccReportDate.Format = "MM/dd/yyyy"
        Me.uccReportDate.Location = New System.Drawing.Point(88, 16)
        Me.uccReportDate.Name = "uccReportDate"
        Me.uccReportDate.NullDateLabel = ""
        Me.uccReportDate.Size = New System.Drawing.Size(100, 21)
        Me.uccReportDate.TabIndex = 1
        Me.uccReportDate.Tag = "Report Date"
        Me.uccReportDate.Value = Date.Today
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtlAvailableClinics.Location = New System.Drawing.Point(0, 48)
        Me.CtlAvailableClinics.Name = "CtlAvailableClinics"
        Me.CtlAvailableClinics.Size = New System.Drawing.Size(408, 192)
        Me.CtlAvailableClinics.TabIndex = 0
        Me.CtlAvailableClinics.Tag = "Clinic(s)"
        Me.CtlAvailableClinics.Visible = False
        '
        'frmReportDialogWithDateOnly
        '
        Me.ClientSize = New System.Drawing.Size(408, 448)
        Me.Controls.Add(Me.CtlAvailableClinics)
        Me.Controls.Add(Me.grpReportDate)
        Me.Name = "frmReportDialogWithDateOnly"
        Me.Controls.SetChildIndex(Me.CtlAvailableClinics, 0)
        Me.Controls.SetChildIndex(Me.grpReportDate, 0)
        Me.grpReportDate.ResumeLayout(False)
        CType(Me.uccReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
