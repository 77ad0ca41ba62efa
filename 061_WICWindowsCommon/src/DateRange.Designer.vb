<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateRange
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DateRange))
        DateButton2 = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uccBeg = New WIC.Windows.Common.CalendarControl
        Me.uccEnd = New WIC.Windows.Common.CalendarControl
        CType(Me.uccBeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(145, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "To"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-2, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "From"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'uccBeg
        '
        Me.uccBeg.BackColor = System.Drawing.SystemColors.Window
        Me.uccBeg.DateButtons.Add(DateButton1)
        Me.uccBeg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBeg.Location = New System.Drawing.Point(33, 3)
        Me.uccBeg.Name = "uccBeg"
        Me.uccBeg.NonAutoSizeHeight = 23
        Me.uccBeg.NullDateLabel = ""
        Me.uccBeg.Size = New System.Drawing.Size(108, 21)
        Me.uccBeg.TabIndex = 6
        Me.uccBeg.Tag = "PaidBeg"
        Me.uccBeg.Value = resources.GetObject("uccBeg.Value")
        '
        'uccEnd
        '
        Me.uccEnd.BackColor = System.Drawing.SystemColors.Window
        Me.uccEnd.DateButtons.Add(DateButton2)
        Me.uccEnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEnd.Location = New System.Drawing.Point(166, 3)
        Me.uccEnd.Name = "uccEnd"
        Me.uccEnd.NonAutoSizeHeight = 23
        Me.uccEnd.NullDateLabel = ""
        Me.uccEnd.Size = New System.Drawing.Size(108, 21)
        Me.uccEnd.TabIndex = 7
        Me.uccEnd.Tag = "PaidEnd"
        Me.uccEnd.Value = resources.GetObject("uccEnd.Value")
        '
        'DateRange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uccBeg)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uccEnd)
        Me.Name = "DateRange"
        Me.Size = New System.Drawing.Size(277, 27)
        CType(Me.uccBeg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEnd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uccBeg As CalendarControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uccEnd As CalendarControl

End Class
