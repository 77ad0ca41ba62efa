Partial Class frmInterviewAgencyQuestionWizard2
    Inherits WIC.Windows.Common.BaseForm

    'Form overrides dispose to clean up the component list.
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
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.grpQuestion = New WIC.Windows.Common.GroupBoxControl()
        Me.tlpQuestion = New System.Windows.Forms.TableLayoutPanel()
        Me.Question = New WIC.Windows.Participant.ctlQuestionEdit()
        Me.grpAnswers = New WIC.Windows.Common.GroupBoxControl()
        Me.tlpAnswers = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpAnswerType = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.lblAnswerType = New WIC.Windows.Common.LabelControl()
        Me.cboAnswerType = New WIC.Windows.Common.ComboBoxControl()
        Me.Answers = New WIC.Windows.Common.SearchResultsControl()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.btnOK = New WIC.Windows.Common.ButtonControl()
        Me.btnPrevious = New WIC.Windows.Common.ButtonControl()
        Me.tlpLayout.SuspendLayout()
        Me.grpQuestion.SuspendLayout()
        Me.tlpQuestion.SuspendLayout()
        Me.grpAnswers.SuspendLayout()
        Me.tlpAnswers.SuspendLayout()
        Me.tlpAnswerType.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.grpQuestion, 0, 0)
        Me.tlpLayout.Controls.Add(Me.grpAnswers, 0, 1)
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 2)
        Me.tlpLayout.Location = New System.Drawing.Point(7, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 3
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(826, 360)
        Me.tlpLayout.TabIndex = 0
        '
        'grpQuestion
        '
        Me.grpQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpQuestion.Controls.Add(Me.tlpQuestion)
        Me.grpQuestion.Location = New System.Drawing.Point(3, 3)
        Me.grpQuestion.Name = "grpQuestion"
        Me.grpQuestion.Size = New System.Drawing.Size(820, 114)
        Me.grpQuestion.TabIndex = 0
        Me.grpQuestion.TabStop = False
        Me.grpQuestion.Text = "Question"
        '
        'tlpQuestion
        '
        Me.tlpQuestion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpQuestion.ColumnCount = 1
        Me.tlpQuestion.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpQuestion.Controls.Add(Me.Question, 0, 0)
        Me.tlpQuestion.Location = New System.Drawing.Point(9, 14)
        Me.tlpQuestion.Name = "tlpQuestion"
        Me.tlpQuestion.RowCount = 1
        Me.tlpQuestion.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpQuestion.Size = New System.Drawing.Size(808, 94)
        Me.tlpQuestion.TabIndex = 1
        '
        'Question
        '
        Me.Question.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Question.Location = New System.Drawing.Point(0, 0)
        Me.Question.Margin = New System.Windows.Forms.Padding(0)
        Me.Question.Name = "Question"
        Me.Question.Size = New System.Drawing.Size(808, 94)
        Me.Question.TabIndex = 0
        '
        'grpAnswers
        '
        Me.grpAnswers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnswers.Controls.Add(Me.tlpAnswers)
        Me.grpAnswers.Location = New System.Drawing.Point(3, 123)
        Me.grpAnswers.Name = "grpAnswers"
        Me.grpAnswers.Size = New System.Drawing.Size(820, 206)
        Me.grpAnswers.TabIndex = 1
        Me.grpAnswers.TabStop = False
        Me.grpAnswers.Text = "Answers"
        '
        'tlpAnswers
        '
        Me.tlpAnswers.ColumnCount = 1
        Me.tlpAnswers.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnswers.Controls.Add(Me.tlpAnswerType, 0, 0)
        Me.tlpAnswers.Controls.Add(Me.Answers, 0, 1)
        Me.tlpAnswers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpAnswers.Location = New System.Drawing.Point(3, 16)
        Me.tlpAnswers.Name = "tlpAnswers"
        Me.tlpAnswers.RowCount = 2
        Me.tlpAnswers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpAnswers.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnswers.Size = New System.Drawing.Size(814, 187)
        Me.tlpAnswers.TabIndex = 0
        '
        'tlpAnswerType
        '
        Me.tlpAnswerType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpAnswerType.ColumnCount = 3
        Me.tlpAnswerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.tlpAnswerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlpAnswerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnswerType.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAnswerType.Controls.Add(Me.lblAnswerType, 0, 0)
        Me.tlpAnswerType.Controls.Add(Me.cboAnswerType, 1, 0)
        Me.tlpAnswerType.Location = New System.Drawing.Point(0, 0)
        Me.tlpAnswerType.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpAnswerType.Name = "tlpAnswerType"
        Me.tlpAnswerType.RowCount = 1
        Me.tlpAnswerType.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnswerType.Size = New System.Drawing.Size(814, 28)
        Me.tlpAnswerType.TabIndex = 0
        '
        'lblAnswerType
        '
        Me.lblAnswerType.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnswerType.Location = New System.Drawing.Point(3, 4)
        Me.lblAnswerType.Name = "lblAnswerType"
        Me.lblAnswerType.Size = New System.Drawing.Size(51, 19)
        Me.lblAnswerType.TabIndex = 0
        Me.lblAnswerType.Text = "Type"
        Me.lblAnswerType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAnswerType
        '
        Me.cboAnswerType.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAnswerType.Location = New System.Drawing.Point(60, 3)
        Me.cboAnswerType.Name = "cboAnswerType"
        Me.cboAnswerType.Size = New System.Drawing.Size(169, 21)
        Me.cboAnswerType.TabIndex = 1
        Me.cboAnswerType.Tag = "cboQuestionType"
        '
        'Answers
        '
        Me.Answers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Answers.Location = New System.Drawing.Point(3, 31)
        Me.Answers.Name = "Answers"
        Me.Answers.RequireResults = True
        Me.Answers.ShowAddButton = True
        Me.Answers.ShowAdvancedOptions = True
        Me.Answers.ShowCommandButtons = True
        Me.Answers.ShowDeleteButton = True
        Me.Answers.ShowMoveButtons = True
        Me.Answers.Size = New System.Drawing.Size(808, 153)
        Me.Answers.TabIndex = 1
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.ColumnCount = 4
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.Controls.Add(Me.btnCancel, 3, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnOK, 2, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnPrevious, 1, 0)
        Me.tlpCommandButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 332)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(826, 28)
        Me.tlpCommandButtons.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(749, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 22)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(669, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 22)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&Finish"
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnPrevious.Location = New System.Drawing.Point(589, 3)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(74, 22)
        Me.btnPrevious.TabIndex = 0
        Me.btnPrevious.Text = "&Previous"
        '
        'frmInterviewAgencyQuestionWizard2
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(842, 373)
        Me.Controls.Add(Me.tlpLayout)
        Me.MinimumSize = New System.Drawing.Size(850, 400)
        Me.Name = "frmInterviewAgencyQuestionWizard2"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "frmInterviewAgencyQuestionWizard2"
        Me.tlpLayout.ResumeLayout(False)
        Me.grpQuestion.ResumeLayout(False)
        Me.tlpQuestion.ResumeLayout(False)
        Me.grpAnswers.ResumeLayout(False)
        Me.tlpAnswers.ResumeLayout(False)
        Me.tlpAnswerType.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents grpQuestion As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpAnswers As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents tlpAnswers As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpAnswerType As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblAnswerType As WIC.Windows.Common.LabelControl
    Friend WithEvents cboAnswerType As WIC.Windows.Common.ComboBoxControl
    Friend WithEvents Question As WIC.Windows.Participant.ctlQuestionEdit
    Friend WithEvents Answers As WIC.Windows.Common.SearchResultsControl
    Friend WithEvents tlpQuestion As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnPrevious As WIC.Windows.Common.ButtonControl
End Class
