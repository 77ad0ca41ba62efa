Partial Class frmInterviewAgencyAnswerOptions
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

    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents Options As WIC.Windows.Participant.ctlAnswerOptions
    Friend WithEvents lblEffectiveDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEffectiveDateData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblEndDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEndDateData As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl
        Me.lblEffectiveDate = New WIC.Windows.Common.LabelControl
        Me.lblEffectiveDateData = New WIC.Windows.Common.ValueLabelControl
        Me.lblEndDate = New WIC.Windows.Common.LabelControl
        Me.lblEndDateData = New WIC.Windows.Common.ValueLabelControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.Options = New WIC.Windows.Participant.ctlAnswerOptions
        Me.tlpLayout.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Controls.Add(Me.Options, 0, 0)
        Me.tlpLayout.Location = New System.Drawing.Point(6, 2)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(730, 317)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tlpCommandButtons.ColumnCount = 7
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpCommandButtons.Controls.Add(Me.lblEffectiveDate, 0, 0)
        Me.tlpCommandButtons.Controls.Add(Me.lblEffectiveDateData, 1, 0)
        Me.tlpCommandButtons.Controls.Add(Me.lblEndDate, 2, 0)
        Me.tlpCommandButtons.Controls.Add(Me.lblEndDateData, 3, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnOK, 5, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnCancel, 6, 0)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 289)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(727, 28)
        Me.tlpCommandButtons.TabIndex = 1
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEffectiveDate.Location = New System.Drawing.Point(3, 5)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(169, 18)
        Me.lblEffectiveDate.TabIndex = 0
        Me.lblEffectiveDate.Text = "Current Question Active Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEffectiveDateData
        '
        Me.lblEffectiveDateData.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEffectiveDateData.Location = New System.Drawing.Point(178, 5)
        Me.lblEffectiveDateData.Name = "lblEffectiveDateData"
        Me.lblEffectiveDateData.Size = New System.Drawing.Size(69, 18)
        Me.lblEffectiveDateData.TabIndex = 1
        Me.lblEffectiveDateData.Text = "00/00/0000"
        Me.lblEffectiveDateData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndDate
        '
        Me.lblEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDate.Location = New System.Drawing.Point(253, 5)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(169, 18)
        Me.lblEndDate.TabIndex = 2
        Me.lblEndDate.Text = "Current Question Inactive Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndDateData
        '
        Me.lblEndDateData.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDateData.Location = New System.Drawing.Point(428, 5)
        Me.lblEndDateData.Name = "lblEndDateData"
        Me.lblEndDateData.Size = New System.Drawing.Size(69, 18)
        Me.lblEndDateData.TabIndex = 3
        Me.lblEndDateData.Text = "00/00/0000"
        Me.lblEndDateData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(580, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(69, 22)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(655, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(69, 22)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'Options
        '
        Me.Options.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Options.Location = New System.Drawing.Point(3, 3)
        Me.Options.Name = "Options"
        Me.Options.RequireNextQuestion = True
        Me.Options.ShowActiveDate = True
        Me.Options.ShowAnswer = True
        Me.Options.ShowInactiveDate = True
        Me.Options.ShowJumpTarget = True
        Me.Options.ShowMainOptions = True
        Me.Options.ShowNextAction = True
        Me.Options.ShowNextQuestion = True
        Me.Options.ShowRequireComment = True
        Me.Options.ShowRiskFactors = True
        Me.Options.Size = New System.Drawing.Size(724, 283)
        Me.Options.TabIndex = 0
        '
        'frmInterviewAgencyAnswerOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(742, 331)
        Me.Controls.Add(Me.tlpLayout)
        Me.MinimumSize = New System.Drawing.Size(750, 358)
        Me.Name = "frmInterviewAgencyAnswerOptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "frmInterviewAgencyAnswerOptions"
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
