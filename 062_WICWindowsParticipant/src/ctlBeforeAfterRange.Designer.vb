Partial Class ctlBeforeAfterRange
    Inherits WIC.Windows.Common.BaseUserControl

    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblBeforeDate As WIC.Windows.Common.LabelControl
    Friend WithEvents uccBeforeDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccAfterDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents lblAfterDate As WIC.Windows.Common.LabelControl
    Friend WithEvents grpLayout As WIC.Windows.Common.GroupBoxControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.grpLayout = New WIC.Windows.Common.GroupBoxControl
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.lblAfterDate = New WIC.Windows.Common.LabelControl
        Me.uccBeforeDate = New WIC.Windows.Common.CalendarControl
        Me.lblBeforeDate = New WIC.Windows.Common.LabelControl
        Me.uccAfterDate = New WIC.Windows.Common.CalendarControl
        Me.grpLayout.SuspendLayout()
        Me.tlpLayout.SuspendLayout()
        CType(Me.uccBeforeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccAfterDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpLayout
        '
        Me.grpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLayout.Controls.Add(Me.tlpLayout)
        Me.grpLayout.Location = New System.Drawing.Point(0, 0)
        Me.grpLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.grpLayout.Name = "grpLayout"
        Me.grpLayout.Size = New System.Drawing.Size(357, 55)
        Me.grpLayout.TabIndex = 0
        Me.grpLayout.TabStop = False
        Me.grpLayout.Tag = "grpLayout"
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 5
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 47.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.lblAfterDate, 2, 0)
        Me.tlpLayout.Controls.Add(Me.uccBeforeDate, 1, 0)
        Me.tlpLayout.Controls.Add(Me.lblBeforeDate, 0, 0)
        Me.tlpLayout.Controls.Add(Me.uccAfterDate, 3, 0)
        Me.tlpLayout.Location = New System.Drawing.Point(2, 13)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 1
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(351, 33)
        Me.tlpLayout.TabIndex = 0
        '
        'lblAfterDate
        '
        Me.lblAfterDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAfterDate.Location = New System.Drawing.Point(163, 3)
        Me.lblAfterDate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblAfterDate.Name = "lblAfterDate"
        Me.lblAfterDate.Size = New System.Drawing.Size(41, 19)
        Me.lblAfterDate.TabIndex = 2
        Me.lblAfterDate.Text = "After"
        Me.lblAfterDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccBeforeDate
        '
        Me.uccBeforeDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uccBeforeDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccBeforeDate.DateButtons.Add(DateButton1)
        Me.uccBeforeDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccBeforeDate.Location = New System.Drawing.Point(51, 3)
        Me.uccBeforeDate.MonthScrollChange = 1
        Me.uccBeforeDate.Name = "uccBeforeDate"
        Me.uccBeforeDate.NonAutoSizeHeight = 20
        Me.uccBeforeDate.NullDateLabel = ""
        Me.uccBeforeDate.Size = New System.Drawing.Size(106, 21)
        Me.uccBeforeDate.TabIndex = 1
        Me.uccBeforeDate.Tag = "uccBeforeDate"
        Me.uccBeforeDate.Value = New Date(2012, 6, 15, 0, 0, 0, 0)
        Me.uccBeforeDate.YearScrollChange = 1
        '
        'lblBeforeDate
        '
        Me.lblBeforeDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBeforeDate.Location = New System.Drawing.Point(3, 3)
        Me.lblBeforeDate.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblBeforeDate.Name = "lblBeforeDate"
        Me.lblBeforeDate.Size = New System.Drawing.Size(42, 19)
        Me.lblBeforeDate.TabIndex = 0
        Me.lblBeforeDate.Text = "Before"
        Me.lblBeforeDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccAfterDate
        '
        Me.uccAfterDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uccAfterDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccAfterDate.DateButtons.Add(DateButton2)
        Me.uccAfterDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccAfterDate.Location = New System.Drawing.Point(210, 3)
        Me.uccAfterDate.MonthScrollChange = 1
        Me.uccAfterDate.Name = "uccAfterDate"
        Me.uccAfterDate.NonAutoSizeHeight = 20
        Me.uccAfterDate.NullDateLabel = ""
        Me.uccAfterDate.Size = New System.Drawing.Size(107, 21)
        Me.uccAfterDate.TabIndex = 3
        Me.uccAfterDate.Tag = "uccAfterDate"
        Me.uccAfterDate.Value = New Date(2012, 6, 15, 0, 0, 0, 0)
        Me.uccAfterDate.YearScrollChange = 1
        '
        'ctlBeforeAfterRange
        '
        Me.Controls.Add(Me.grpLayout)
        Me.Name = "ctlBeforeAfterRange"
        Me.Size = New System.Drawing.Size(357, 55)
        Me.grpLayout.ResumeLayout(False)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpLayout.PerformLayout()
        CType(Me.uccBeforeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccAfterDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
