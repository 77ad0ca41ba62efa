<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialogWithStatusInformation
    Inherits WIC.Windows.Common.frmReportDialogWithAddressLabels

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

    Public WithEvents pnlStatusInformation As System.Windows.Forms.Panel
    Public WithEvents btnRefresh As System.Windows.Forms.Button
    Public WithEvents lblStatusInformation As System.Windows.Forms.Label
    Public WithEvents CtlNoticeType1 As WIC.Windows.Common.ctlNoticeType

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlStatusInformation = New System.Windows.Forms.Panel
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblStatusInformation = New System.Windows.Forms.Label
        Me.CtlNoticeType1 = New WIC.Windows.Common.ctlNoticeType
        Me.pnlStatusInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlStatusInformation
        '
        Me.pnlStatusInformation.Controls.Add(Me.btnRefresh)
        Me.pnlStatusInformation.Controls.Add(Me.lblStatusInformation)
        Me.pnlStatusInformation.Location = New System.Drawing.Point(16, 168)
        Me.pnlStatusInformation.Name = "pnlStatusInformation"
        Me.pnlStatusInformation.Size = New System.Drawing.Size(400, 40)
        Me.pnlStatusInformation.TabIndex = 2
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(0, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 24)
        Me.btnRefresh.TabIndex = 0
        Me.btnRefresh.Text = "Refresh"
        '
        'lblStatusInformation
        '
        Me.lblStatusInformation.Location = New System.Drawing.Point(88, 8)
        Me.lblStatusInformation.Name = "lblStatusInformation"
        Me.lblStatusInformation.Size = New System.Drawing.Size(304, 24)
        Me.lblStatusInformation.TabIndex = 1
        Me.lblStatusInformation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtlNoticeType1
        '
        Me.CtlNoticeType1.Location = New System.Drawing.Point(8, 374)
        Me.CtlNoticeType1.Name = "CtlNoticeType1"
        Me.CtlNoticeType1.Size = New System.Drawing.Size(184, 72)
        Me.CtlNoticeType1.TabIndex = 4
        Me.CtlNoticeType1.Visible = False
        '
        'frmReportDialogWithStatusInformation
        '
        Me.ClientSize = New System.Drawing.Size(432, 500)
        Me.Controls.Add(Me.pnlStatusInformation)
        Me.Controls.Add(Me.CtlNoticeType1)
        Me.Name = "frmReportDialogWithStatusInformation"
        Me.Controls.SetChildIndex(Me.pnlStatusInformation, 0)
        Me.Controls.SetChildIndex(Me.CtlNoticeType1, 0)
        Me.pnlStatusInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
