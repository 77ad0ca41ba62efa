<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlAnswerOptions
    Inherits Wic.Windows.Common.BaseUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpMainOptions = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.lblAnswer = New WIC.Windows.Common.LabelControl()
        Me.txtAnswer = New WIC.Windows.Common.TextBoxControl()
        Me.chkRequireComment = New WIC.Windows.Common.CheckBoxControl()
        Me.lblRiskFactor = New WIC.Windows.Common.LabelControl()
        Me.cboRiskFactor = New WIC.Windows.Common.ComboBoxControl()
        Me.lblNextAction = New WIC.Windows.Common.LabelControl()
        Me.cboNextAction = New WIC.Windows.Common.ComboBoxControl()
        Me.grpJumpTarget = New WIC.Windows.Common.GroupBoxControl()
        Me.tlpJumpTarget = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.lblNextQuestion = New WIC.Windows.Common.LabelControl()
        Me.cboNextQuestion = New WIC.Windows.Common.ComboBoxControl()
        Me.uccEffectiveDate = New WIC.Windows.Common.CalendarControl()
        Me.lblEndDate = New WIC.Windows.Common.LabelControl()
        Me.uccEndDate = New WIC.Windows.Common.CalendarControl()
        Me.lblEffectiveDate = New WIC.Windows.Common.LabelControl()
        Me.tlpLayout.SuspendLayout()
        Me.tlpMainOptions.SuspendLayout()
        Me.grpJumpTarget.SuspendLayout()
        Me.tlpJumpTarget.SuspendLayout()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.tlpLayout.Controls.Add(Me.tlpMainOptions, 0, 0)
        Me.tlpLayout.Controls.Add(Me.grpJumpTarget, 0, 1)
        Me.tlpLayout.Location = New System.Drawing.Point(0, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(578, 235)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpMainOptions
        '
        Me.tlpMainOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpMainOptions.ColumnCount = 2
        Me.tlpMainOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpMainOptions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMainOptions.Controls.Add(Me.lblAnswer, 0, 0)
        Me.tlpMainOptions.Controls.Add(Me.txtAnswer, 1, 0)
        Me.tlpMainOptions.Controls.Add(Me.chkRequireComment, 1, 1)
        Me.tlpMainOptions.Controls.Add(Me.lblRiskFactor, 0, 2)
        Me.tlpMainOptions.Controls.Add(Me.cboRiskFactor, 1, 2)
        Me.tlpMainOptions.Controls.Add(Me.lblNextAction, 0, 3)
        Me.tlpMainOptions.Controls.Add(Me.cboNextAction, 1, 3)
        Me.tlpMainOptions.Location = New System.Drawing.Point(0, 0)
        Me.tlpMainOptions.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMainOptions.Name = "tlpMainOptions"
        Me.tlpMainOptions.RowCount = 5
        Me.tlpMainOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMainOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMainOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMainOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMainOptions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMainOptions.Size = New System.Drawing.Size(578, 109)
        Me.tlpMainOptions.TabIndex = 0
        '
        'lblAnswer
        '
        Me.lblAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnswer.Location = New System.Drawing.Point(3, 3)
        Me.lblAnswer.Name = "lblAnswer"
        Me.lblAnswer.Size = New System.Drawing.Size(114, 21)
        Me.lblAnswer.TabIndex = 0
        Me.lblAnswer.Text = "Answer"
        Me.lblAnswer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAnswer
        '
        Me.txtAnswer.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnswer.BackColor = System.Drawing.SystemColors.Window
        Me.txtAnswer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAnswer.Location = New System.Drawing.Point(123, 3)
        Me.txtAnswer.MaxLength = 100
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnswer.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtAnswer.Size = New System.Drawing.Size(452, 20)
        Me.txtAnswer.TabIndex = 1
        Me.txtAnswer.Tag = "txtAnswer"
        Me.txtAnswer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'chkRequireComment
        '
        Me.chkRequireComment.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRequireComment.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkRequireComment.Location = New System.Drawing.Point(123, 32)
        Me.chkRequireComment.Name = "chkRequireComment"
        Me.chkRequireComment.Size = New System.Drawing.Size(452, 17)
        Me.chkRequireComment.TabIndex = 2
        Me.chkRequireComment.Tag = "chkRequireComment"
        Me.chkRequireComment.Text = "Collect Additional Information"
        '
        'lblRiskFactor
        '
        Me.lblRiskFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRiskFactor.Location = New System.Drawing.Point(3, 57)
        Me.lblRiskFactor.Name = "lblRiskFactor"
        Me.lblRiskFactor.Size = New System.Drawing.Size(114, 21)
        Me.lblRiskFactor.TabIndex = 3
        Me.lblRiskFactor.Text = "Risk Factor"
        Me.lblRiskFactor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRiskFactor
        '
        Me.cboRiskFactor.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboRiskFactor.FormattingEnabled = True
        Me.cboRiskFactor.Location = New System.Drawing.Point(123, 57)
        Me.cboRiskFactor.Name = "cboRiskFactor"
        Me.cboRiskFactor.Size = New System.Drawing.Size(452, 21)
        Me.cboRiskFactor.TabIndex = 4
        Me.cboRiskFactor.Tag = "cboRiskFactor"
        '
        'lblNextAction
        '
        Me.lblNextAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNextAction.Location = New System.Drawing.Point(3, 84)
        Me.lblNextAction.Name = "lblNextAction"
        Me.lblNextAction.Size = New System.Drawing.Size(114, 21)
        Me.lblNextAction.TabIndex = 5
        Me.lblNextAction.Text = "Subsequent Action"
        Me.lblNextAction.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNextAction
        '
        Me.cboNextAction.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNextAction.FormattingEnabled = True
        Me.cboNextAction.Location = New System.Drawing.Point(123, 84)
        Me.cboNextAction.Name = "cboNextAction"
        Me.cboNextAction.Size = New System.Drawing.Size(452, 21)
        Me.cboNextAction.TabIndex = 6
        Me.cboNextAction.Tag = "cboNextAction"
        '
        'grpJumpTarget
        '
        Me.grpJumpTarget.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpJumpTarget.Controls.Add(Me.tlpJumpTarget)
        Me.grpJumpTarget.Location = New System.Drawing.Point(3, 112)
        Me.grpJumpTarget.Name = "grpJumpTarget"
        Me.grpJumpTarget.Size = New System.Drawing.Size(572, 120)
        Me.grpJumpTarget.TabIndex = 1
        Me.grpJumpTarget.TabStop = False
        Me.grpJumpTarget.Text = "Jump Target"
        '
        'tlpJumpTarget
        '
        Me.tlpJumpTarget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpJumpTarget.ColumnCount = 2
        Me.tlpJumpTarget.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.tlpJumpTarget.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpJumpTarget.Controls.Add(Me.lblNextQuestion, 0, 0)
        Me.tlpJumpTarget.Controls.Add(Me.cboNextQuestion, 1, 0)
        Me.tlpJumpTarget.Controls.Add(Me.uccEffectiveDate, 1, 1)
        Me.tlpJumpTarget.Controls.Add(Me.lblEndDate, 0, 2)
        Me.tlpJumpTarget.Controls.Add(Me.uccEndDate, 1, 2)
        Me.tlpJumpTarget.Controls.Add(Me.lblEffectiveDate, 0, 1)
        Me.tlpJumpTarget.Location = New System.Drawing.Point(3, 19)
        Me.tlpJumpTarget.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpJumpTarget.Name = "tlpJumpTarget"
        Me.tlpJumpTarget.RowCount = 3
        Me.tlpJumpTarget.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpJumpTarget.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpJumpTarget.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpJumpTarget.Size = New System.Drawing.Size(566, 84)
        Me.tlpJumpTarget.TabIndex = 1
        '
        'lblNextQuestion
        '
        Me.lblNextQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNextQuestion.Location = New System.Drawing.Point(3, 3)
        Me.lblNextQuestion.Name = "lblNextQuestion"
        Me.lblNextQuestion.Size = New System.Drawing.Size(107, 21)
        Me.lblNextQuestion.TabIndex = 0
        Me.lblNextQuestion.Text = "Question Name"
        Me.lblNextQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboNextQuestion
        '
        Me.cboNextQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboNextQuestion.FormattingEnabled = True
        Me.cboNextQuestion.Location = New System.Drawing.Point(116, 3)
        Me.cboNextQuestion.Name = "cboNextQuestion"
        Me.cboNextQuestion.Size = New System.Drawing.Size(447, 21)
        Me.cboNextQuestion.TabIndex = 1
        Me.cboNextQuestion.Tag = "cboNextQuestion"
        '
        'uccEffectiveDate
        '
        Me.uccEffectiveDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.uccEffectiveDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEffectiveDate.DateButtons.Add(DateButton1)
        Me.uccEffectiveDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEffectiveDate.Location = New System.Drawing.Point(116, 30)
        Me.uccEffectiveDate.Name = "uccEffectiveDate"
        Me.uccEffectiveDate.NonAutoSizeHeight = 20
        Me.uccEffectiveDate.NullDateLabel = ""
        Me.uccEffectiveDate.Size = New System.Drawing.Size(90, 21)
        Me.uccEffectiveDate.TabIndex = 3
        Me.uccEffectiveDate.Tag = "uccActiveDate"
        Me.uccEffectiveDate.Value = New Date(2012, 6, 15, 0, 0, 0, 0)
        '
        'lblEndDate
        '
        Me.lblEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDate.Location = New System.Drawing.Point(3, 58)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(107, 21)
        Me.lblEndDate.TabIndex = 4
        Me.lblEndDate.Text = "Inactive Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uccEndDate
        '
        Me.uccEndDate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.uccEndDate.BackColor = System.Drawing.SystemColors.Window
        Me.uccEndDate.DateButtons.Add(DateButton2)
        Me.uccEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uccEndDate.Location = New System.Drawing.Point(116, 58)
        Me.uccEndDate.Name = "uccEndDate"
        Me.uccEndDate.NonAutoSizeHeight = 20
        Me.uccEndDate.NullDateLabel = ""
        Me.uccEndDate.Size = New System.Drawing.Size(90, 21)
        Me.uccEndDate.TabIndex = 5
        Me.uccEndDate.Tag = "uccInactiveDate"
        Me.uccEndDate.Value = New Date(2012, 6, 15, 0, 0, 0, 0)
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEffectiveDate.Location = New System.Drawing.Point(3, 30)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(107, 21)
        Me.lblEffectiveDate.TabIndex = 2
        Me.lblEffectiveDate.Text = "Active Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctlAnswerOptions
        '
        Me.Controls.Add(Me.tlpLayout)
        Me.Name = "ctlAnswerOptions"
        Me.Size = New System.Drawing.Size(578, 235)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpMainOptions.ResumeLayout(False)
        Me.tlpMainOptions.PerformLayout()
        Me.grpJumpTarget.ResumeLayout(False)
        Me.tlpJumpTarget.ResumeLayout(False)
        Me.tlpJumpTarget.PerformLayout()
        CType(Me.uccEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uccEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cboNextAction As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblNextAction As WIC.Windows.Common.LabelControl
    Friend WithEvents cboRiskFactor As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblRiskFactor As WIC.Windows.Common.LabelControl
    Friend WithEvents chkRequireComment As WIC.Windows.Common.CheckBoxControl
    Friend WithEvents txtAnswer As WIC.Windows.Common.TextBoxControl
    Friend WithEvents lblAnswer As WIC.Windows.Common.LabelControl
    Friend WithEvents tlpMainOptions As Wic.Windows.Common.TableLayoutPanelControl
    Friend WithEvents grpJumpTarget As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents tlpJumpTarget As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblNextQuestion As WIC.Windows.Common.LabelControl
    Friend WithEvents cboNextQuestion As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents lblEffectiveDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEndDate As WIC.Windows.Common.LabelControl
    Friend WithEvents uccEffectiveDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccEndDate As WIC.Windows.Common.CalendarControl
    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
End Class
