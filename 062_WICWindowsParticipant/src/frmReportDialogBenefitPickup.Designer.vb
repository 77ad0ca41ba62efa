<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogBenefitPickup
    Inherits WIC.Windows.Common.frmReportDialogWithAddressLabels

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CtlReportDestinationWithExcel1 As Common.ctlReportDestinationWithExcel
    Friend WithEvents grpAsOf As System.Windows.Forms.GroupBox
    Friend WithEvents uccAsOf As WIC.Windows.Common.CalendarControl
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpOutputType5 As System.Windows.Forms.GroupBox
    Friend WithEvents radLetter5 As System.Windows.Forms.RadioButton
    Friend WithEvents radReport5 As System.Windows.Forms.RadioButton
    Public WithEvents CtlNoticeType1 As Common.ctlNoticeType
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportDialogBenefitPickup))
        Me.CtlNoticeType1 = New WIC.Windows.Common.ctlNoticeType
        Me.CtlReportDestinationWithExcel1 = New WIC.Windows.Common.ctlReportDestinationWithExcel
        Me.grpAsOf = New System.Windows.Forms.GroupBox
        Me.uccAsOf = New WIC.Windows.Common.CalendarControl
        Me.grpOutputType5 = New System.Windows.Forms.GroupBox
        Me.radLetter5 = New System.Windows.Forms.RadioButton
        Me.radReport5 = New System.Windows.Forms.RadioButton
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDateRange.SuspendLayout()
        Me.pnlOKCancel.SuspendLayout()
        Me.grpAsOf.SuspendLayout()
        CType(Me.uccAsOf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOutputType5.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Location = New System.Drawing.Point(0, 504)
        Me.grpDateRange.TabIndex = 3
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Location = New System.Drawing.Point(8, 0)
        Me.CtlAvailableClinics.Size = New System.Drawing.Size(408, 108)
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 632)
        Me.pnlOKCancel.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(262, 24)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(344, 24)
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 552)
        Me.CtlReportDestination.TabIndex = 4
        '
        'CtlNoticeType1
        '
        Me.CtlNoticeType1.Location = New System.Drawing.Point(8, 272)
        Me.CtlNoticeType1.Name = "CtlNoticeType1"
        Me.CtlNoticeType1.ShowReportInsteadPostCard = False
        Me.CtlNoticeType1.Size = New System.Drawing.Size(420, 48)
        Me.CtlNoticeType1.TabIndex = 1
        Me.CtlNoticeType1.Visible = False
        '
        'CtlReportDestinationWithExcel1
        '
        Me.CtlReportDestinationWithExcel1.Location = New System.Drawing.Point(0, 342)
        Me.CtlReportDestinationWithExcel1.Name = "CtlReportDestinationWithExcel1"
        Me.CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.WordDocument
        Me.CtlReportDestinationWithExcel1.Size = New System.Drawing.Size(420, 92)
        Me.CtlReportDestinationWithExcel1.TabIndex = 6
        '
        'grpAsOf
        '
        Me.grpAsOf.Controls.Add(Me.uccAsOf)
        Me.grpAsOf.Location = New System.Drawing.Point(8, 191)
        Me.grpAsOf.Name = "grpAsOf"
        Me.grpAsOf.Size = New System.Drawing.Size(416, 54)
        Me.grpAsOf.TabIndex = 7
        Me.grpAsOf.TabStop = False
        Me.grpAsOf.Text = "As of Date"
        '
        'uccAsOf
        '
        Appearance1.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
        Me.uccAsOf.Appearance = Appearance1
        Me.uccAsOf.BackColor = System.Drawing.SystemColors.Window
        Me.uccAsOf.DateButtons.Add(DateButton1)
        Me.uccAsOf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccAsOf.Location = New System.Drawing.Point(145, 20)
        Me.uccAsOf.MonthScrollChange = 1
        Me.uccAsOf.Name = "uccAsOf"
        Me.uccAsOf.NonAutoSizeHeight = 21
        Me.uccAsOf.NullDateLabel = ""
        Me.uccAsOf.Size = New System.Drawing.Size(121, 21)
        Me.uccAsOf.TabIndex = 0
        Me.uccAsOf.Tag = "As of"
        Me.uccAsOf.Value = ""
        Me.uccAsOf.YearScrollChange = 1
        '
        'grpOutputType5
        '
        Me.grpOutputType5.Controls.Add(Me.radLetter5)
        Me.grpOutputType5.Controls.Add(Me.radReport5)
        Me.grpOutputType5.Location = New System.Drawing.Point(8, 440)
        Me.grpOutputType5.Name = "grpOutputType5"
        Me.grpOutputType5.Size = New System.Drawing.Size(416, 48)
        Me.grpOutputType5.TabIndex = 8
        Me.grpOutputType5.TabStop = False
        Me.grpOutputType5.Text = "Output Type"
        '
        'radLetter5
        '
        Me.radLetter5.AutoSize = True
        Me.radLetter5.Location = New System.Drawing.Point(198, 20)
        Me.radLetter5.Name = "radLetter5"
        Me.radLetter5.Size = New System.Drawing.Size(52, 17)
        Me.radLetter5.TabIndex = 1
        Me.radLetter5.Text = "Letter"
        Me.radLetter5.UseVisualStyleBackColor = True
        '
        'radReport5
        '
        Me.radReport5.AutoSize = True
        Me.radReport5.Checked = True
        Me.radReport5.Location = New System.Drawing.Point(34, 20)
        Me.radReport5.Name = "radReport5"
        Me.radReport5.Size = New System.Drawing.Size(57, 17)
        Me.radReport5.TabIndex = 0
        Me.radReport5.TabStop = True
        Me.radReport5.Text = "Report"
        Me.radReport5.UseVisualStyleBackColor = True
        '
        'frmReportDialogBenefitPickup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 696)
        Me.Controls.Add(Me.grpAsOf)
        Me.Controls.Add(Me.grpOutputType5)
        Me.Controls.Add(Me.CtlReportDestinationWithExcel1)
        Me.Controls.Add(Me.CtlNoticeType1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmReportDialogBenefitPickup"
        Me.ShowAvailableClinics = True
        Me.ShowNoticeType = True
        Me.ShowReportDestination = True
        Me.Controls.SetChildIndex(Me.CtlAvailableClinics, 0)
        Me.Controls.SetChildIndex(Me.CtlAddressLabels, 0)
        Me.Controls.SetChildIndex(Me.pnlOKCancel, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestination, 0)
        Me.Controls.SetChildIndex(Me.CtlNoticeType1, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestinationWithExcel1, 0)
        Me.Controls.SetChildIndex(Me.grpOutputType5, 0)
        Me.Controls.SetChildIndex(Me.grpAsOf, 0)
        Me.Controls.SetChildIndex(Me.grpDateRange, 0)
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDateRange.ResumeLayout(False)
        Me.grpDateRange.PerformLayout()
        Me.pnlOKCancel.ResumeLayout(False)
        Me.grpAsOf.ResumeLayout(False)
        Me.grpAsOf.PerformLayout()
        CType(Me.uccAsOf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOutputType5.ResumeLayout(False)
        Me.grpOutputType5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
