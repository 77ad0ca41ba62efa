Imports System.Windows.Forms
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Maintainability", "CA1506:AvoidExcessiveClassCoupling")> _
Partial Class frmReportDialogWithAddressLabels
    Inherits frmReportDialogWithDateRange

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

    Public WithEvents CtlAddressLabels As ctlAddressLabels
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReportDialogWithAddressLabels))
        Me.CtlAddressLabels = New ctlAddressLabels
        Me.grpDateRange.SuspendLayout()
        Me.pnlOKCancel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDateRange
        '
        Me.grpDateRange.Location = New System.Drawing.Point(0, 198)
        Me.grpDateRange.Name = "grpDateRange"
        Me.grpDateRange.Size = New System.Drawing.Size(432, 48)
        '
        'lblFrom
        '
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(32, 21)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "From"
        '
        'lblToDate
        '
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 21)
        Me.lblToDate.TabIndex = 2
        Me.lblToDate.Text = "To"
        '
        'uccFrom
        '
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccFrom.TabIndex = 1
        Me.uccFrom.Tag = "From"
        '
        'uccTo
        '
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(88, 21)
        Me.uccTo.TabIndex = 3
        Me.uccTo.Tag = "To"
        '
        'CtlAvailableClinics
        '
        Me.CtlAvailableClinics.Name = "CtlAvailableClinics"
        '
        'CtlNoticeType
        '
        Me.CtlNoticeType.Name = "CtlNoticeType"
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 326)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.Size = New System.Drawing.Size(432, 64)
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 246)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.Size = New System.Drawing.Size(432, 80)
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        '
        'CtlAddressLabels
        '
        Me.CtlAddressLabels.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtlAddressLabels.IsStartingLabelPosition = False
        Me.CtlAddressLabels.Location = New System.Drawing.Point(0, 0)
        Me.CtlAddressLabels.Mode = Nothing
        Me.CtlAddressLabels.Name = "CtlAddressLabels"
        Me.CtlAddressLabels.Size = New System.Drawing.Size(432, 184)
        Me.CtlAddressLabels.TabIndex = 0
        '
        'frmReportDialogWithAddressLabels
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 390)
        Me.Controls.Add(Me.CtlAddressLabels)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportDialogWithAddressLabels"
        Me.ShowAvailableClinics = True
        Me.ShowNoticeType = True
        Me.ShowReportDestination = True
        Me.Controls.SetChildIndex(Me.pnlOKCancel, 0)
        Me.Controls.SetChildIndex(Me.CtlReportDestination, 0)
        Me.Controls.SetChildIndex(Me.CtlAvailableClinics, 0)
        Me.Controls.SetChildIndex(Me.grpDateRange, 0)
        Me.Controls.SetChildIndex(Me.CtlAddressLabels, 0)
        Me.grpDateRange.ResumeLayout(False)
        Me.pnlOKCancel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
