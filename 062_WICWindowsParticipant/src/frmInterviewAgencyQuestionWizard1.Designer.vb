<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterviewAgencyQuestionWizard1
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
    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents Options As ctlQuestionOptions
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents btnTargetingQuestions As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnNext As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnTargetingQuestions = New WIC.Windows.Common.ButtonControl()
        Me.btnNext = New WIC.Windows.Common.ButtonControl()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.Options = New WIC.Windows.Participant.ctlQuestionOptions
        Me.tlpLayout.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.Options, 0, 0)
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Location = New System.Drawing.Point(10, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(826, 362)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpCommandButtons.ColumnCount = 4
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.Controls.Add(Me.btnTargetingQuestions, 0, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnNext, 2, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnCancel, 3, 0)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(3, 330)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(820, 29)
        Me.tlpCommandButtons.TabIndex = 1
        '
        'btnTargetingQuestions
        '
        Me.btnTargetingQuestions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnTargetingQuestions.Location = New System.Drawing.Point(3, 3)
        Me.btnTargetingQuestions.Name = "btnTargetingQuestions"
        Me.btnTargetingQuestions.Size = New System.Drawing.Size(124, 23)
        Me.btnTargetingQuestions.TabIndex = 0
        Me.btnTargetingQuestions.Text = "&Targeting Questions"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnNext.Location = New System.Drawing.Point(663, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(74, 23)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "&Next"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(743, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'Options
        '
        Me.Options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Options.Location = New System.Drawing.Point(3, 3)
        Me.Options.Name = "Options"
        Me.Options.RequireAgeCategory = True
        Me.Options.RequireBreastfeedingAmount1 = True
        Me.Options.RequireQuestionType = True
        Me.Options.RequireWICStatus = True
        Me.Options.ShowActiveDate = True
        Me.Options.ShowAgeCategory = True
        Me.Options.ShowBreastfeedingAmount1 = True
        Me.Options.ShowInactiveDate = True
        Me.Options.ShowQuestionType = True
        Me.Options.ShowRequireAnswer = True
        Me.Options.ShowWICStatus = True
        Me.Options.Size = New System.Drawing.Size(820, 321)
        Me.Options.TabIndex = 0
        '
        'frmInterviewAgencyQuestionWizard1
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(844, 375)
        Me.Controls.Add(Me.tlpLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimumSize = New System.Drawing.Size(850, 400)
        Me.Name = "frmInterviewAgencyQuestionWizard1"
        Me.Text = "frmInterviewAgencyQuestionWizard1"
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
