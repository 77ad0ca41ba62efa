Partial Public Class ctlTimeRange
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
    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents umeStart As UltraMaskedEditControl
    Friend WithEvents umeEnd As UltraMaskedEditControl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.lblStartTime = New System.Windows.Forms.Label
        Me.umeStart = New UltraMaskedEditControl
        Me.umeEnd = New UltraMaskedEditControl
        Me.SuspendLayout()
        '
        'lblEndTime
        '
        Me.lblEndTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEndTime.Location = New System.Drawing.Point(0, 24)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(56, 21)
        Me.lblEndTime.TabIndex = 7
        Me.lblEndTime.Text = "End Time"
        Me.lblEndTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartTime
        '
        Me.lblStartTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStartTime.Location = New System.Drawing.Point(0, 0)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(56, 21)
        Me.lblStartTime.TabIndex = 8
        Me.lblStartTime.Text = "Start Time"
        Me.lblStartTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'umeStart
        '
        Me.umeStart.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeStart.InputMask = "hh:mm tt"
        Me.umeStart.Location = New System.Drawing.Point(64, 0)
        Me.umeStart.Name = "umeStart"
        Me.umeStart.Size = New System.Drawing.Size(54, 20)
        Me.umeStart.TabIndex = 9
        '
        'umeEnd
        '
        Me.umeEnd.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Time
        Me.umeEnd.InputMask = "hh:mm tt"
        Me.umeEnd.Location = New System.Drawing.Point(64, 24)
        Me.umeEnd.Name = "umeEnd"
        Me.umeEnd.Size = New System.Drawing.Size(54, 20)
        Me.umeEnd.TabIndex = 10
        '
        'ctlTimeRange
        '
        Me.Controls.Add(Me.umeEnd)
        Me.Controls.Add(Me.umeStart)
        Me.Controls.Add(Me.lblEndTime)
        Me.Controls.Add(Me.lblStartTime)
        Me.Name = "ctlTimeRange"
        Me.Size = New System.Drawing.Size(128, 48)
        Me.ResumeLayout(False)

    End Sub

End Class
