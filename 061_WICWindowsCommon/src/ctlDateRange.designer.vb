<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlDateRange
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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

    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Public WithEvents uccFrom As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Public WithEvents uccTo As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.lblToDate = New System.Windows.Forms.Label
        Me.uccFrom = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.uccTo = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblToDate
        '
        Me.lblToDate.Location = New System.Drawing.Point(92, 0)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 21)
        Me.lblToDate.TabIndex = 29
        Me.lblToDate.Text = "To"
        Me.lblToDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccFrom
        '
        DateButton1.Caption = "Today"
        Me.uccFrom.DateButtons.Add(DateButton1)
        Me.uccFrom.Location = New System.Drawing.Point(0, 0)
        Me.uccFrom.Name = "uccFrom"
        Me.uccFrom.NonAutoSizeHeight = 24
        Me.uccFrom.NullDateLabel = ""
        Me.uccFrom.Size = New System.Drawing.Size(88, 21)
        Me.uccFrom.TabIndex = 30
        Me.uccFrom.Tag = "From"
        Me.uccFrom.Value = New Date(2005, 10, 1, 0, 0, 0, 0)
        '
        'uccTo
        '
        DateButton2.Caption = "Today"
        Me.uccTo.DateButtons.Add(DateButton2)
        Me.uccTo.Location = New System.Drawing.Point(120, 0)
        Me.uccTo.Name = "uccTo"
        Me.uccTo.NonAutoSizeHeight = 24
        Me.uccTo.NullDateLabel = ""
        Me.uccTo.Size = New System.Drawing.Size(88, 21)
        Me.uccTo.TabIndex = 31
        Me.uccTo.Tag = "To"
        Me.uccTo.Value = New Date(2005, 10, 3, 0, 0, 0, 0)
        '
        'ctlDateRange
        '
        Me.Controls.Add(Me.uccTo)
        Me.Controls.Add(Me.uccFrom)
        Me.Controls.Add(Me.lblToDate)
        Me.Name = "ctlDateRange"
        Me.Size = New System.Drawing.Size(208, 24)
        CType(Me.uccFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
