<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogClsDtLblsExcePlusOutput
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CtlAvailableClinics1 As WIC.Windows.Common.ctlAvailableClinics
    Friend WithEvents grpDateRange As WIC.Windows.Common.GroupBox
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents CtlDateRange1 As WIC.Windows.Common.ctlDateRange
    Friend WithEvents CtlAddressLabels1 As WIC.Windows.Common.ctlAddressLabels
    Friend WithEvents pnlOKCancel As System.Windows.Forms.Panel
    Friend WithEvents CtlNoticeType1 As WIC.Windows.Common.ctlNoticeType
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestinationWithExcel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CtlAvailableClinics1 = New WIC.Windows.Common.ctlAvailableClinics
        Me.grpDateRange = New WIC.Windows.Common.GroupBox(Me.components)
        Me.CtlDateRange1 = New WIC.Windows.Common.ctlDateRange
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.CtlAddressLabels1 = New WIC.Windows.Common.ctlAddressLabels
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.pnlOKCancel = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlNoticeType1 = New WIC.Windows.Common.ctlNoticeType
        Me.grpDateRange.SuspendLayout()
        Me.pnlOKCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtlAvailableClinics1
        '
        Me.CtlAvailableClinics1.Location = New System.Drawing.Point(0, 0)
        Me.CtlAvailableClinics1.Name = "CtlAvailableClinics1"
        Me.CtlAvailableClinics1.Size = New System.Drawing.Size(400, 192)
        Me.CtlAvailableClinics1.TabIndex = 0
        Me.CtlAvailableClinics1.Tag = "Clinics"
        '
        'grpDateRange
        '
        Me.grpDateRange.Controls.Add(Me.CtlDateRange1)
        Me.grpDateRange.Controls.Add(Me.lblFromDate)
        Me.grpDateRange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDateRange.Location = New System.Drawing.Point(0, 192)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(400, 60)
        Me.grpDateRange.TabIndex = 1
        Me.grpDateRange.TabStop = False
        Me.grpDateRange.Text = "DateRange"
        '
        'CtlDateRange1
        '
        Me.CtlDateRange1.EndDate = New Date(2005, 10, 3, 0, 0, 0, 0)
        Me.CtlDateRange1.Location = New System.Drawing.Point(120, 24)
        Me.CtlDateRange1.Name = "CtlDateRange1"
        Me.CtlDateRange1.Size = New System.Drawing.Size(208, 24)
        Me.CtlDateRange1.StartDate = New Date(2005, 10, 1, 0, 0, 0, 0)
        Me.CtlDateRange1.TabIndex = 1
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(72, 24)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(48, 23)
        Me.lblFromDate.TabIndex = 0
        Me.lblFromDate.Text = "From"
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CtlAddressLabels1
        '
        Me.CtlAddressLabels1.IsStartingLabelPosition = False
        Me.CtlAddressLabels1.Location = New System.Drawing.Point(0, 256)
        Me.CtlAddressLabels1.Mode = Nothing
        Me.CtlAddressLabels1.Name = "CtlAddressLabels1"
        Me.CtlAddressLabels1.Size = New System.Drawing.Size(400, 168)
        Me.CtlAddressLabels1.TabIndex = 2
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 416)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Preview
        Me.CtlReportDestination.Size = New System.Drawing.Size(400, 92)
        Me.CtlReportDestination.TabIndex = 3
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Controls.Add(Me.btnCancel)
        Me.pnlOKCancel.Controls.Add(Me.btnOK)
        Me.pnlOKCancel.Controls.Add(Me.CtlNoticeType1)
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 512)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.Size = New System.Drawing.Size(400, 80)
        Me.pnlOKCancel.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(304, 32)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(208, 32)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 24)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'CtlNoticeType1
        '
        Me.CtlNoticeType1.Location = New System.Drawing.Point(8, 0)
        Me.CtlNoticeType1.Name = "CtlNoticeType1"
        Me.CtlNoticeType1.ShowReportInsteadPostCard = False
        Me.CtlNoticeType1.Size = New System.Drawing.Size(184, 72)
        Me.CtlNoticeType1.TabIndex = 0
        '
        'frmReportDialogClsDtLblsExcePlusOutput
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 581)
        Me.Controls.Add(Me.pnlOKCancel)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.CtlAddressLabels1)
        Me.Controls.Add(Me.grpDateRange)
        Me.Controls.Add(Me.CtlAvailableClinics1)
        Me.Name = "frmReportDialogClsDtLblsExcePlusOutput"
        Me.Text = "frmReportDialogClsDtLblsExcePlusOutput"
        Me.grpDateRange.ResumeLayout(False)
        Me.pnlOKCancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sfdSavePWPCFileDialog As System.Windows.Forms.SaveFileDialog
End Class
