<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterviewAgencyTargettingQuestions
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

    Friend WithEvents tlpLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents lblEffectiveDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEffectiveDateValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents lblEndDate As WIC.Windows.Common.LabelControl
    Friend WithEvents lblEndDateValue As WIC.Windows.Common.ValueLabelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents grpQuestions As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents dgvResults As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.lblEffectiveDate = New WIC.Windows.Common.LabelControl()
        Me.lblEffectiveDateValue = New WIC.Windows.Common.ValueLabelControl()
        Me.lblEndDate = New WIC.Windows.Common.LabelControl()
        Me.lblEndDateValue = New WIC.Windows.Common.ValueLabelControl()
        Me.btnOK = New WIC.Windows.Common.ButtonControl()
        Me.grpQuestions = New WIC.Windows.Common.GroupBoxControl()
        Me.dgvResults = New WIC.Windows.Common.EditableDataGridView()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.tlpLayout.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.grpQuestions.SuspendLayout()
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Controls.Add(Me.grpQuestions, 0, 0)
        Me.tlpLayout.Location = New System.Drawing.Point(13, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(752, 141)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpCommandButtons.ColumnCount = 7
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 176.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 171.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 77.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.Controls.Add(Me.lblEffectiveDate, 0, 0)
        Me.tlpCommandButtons.Controls.Add(Me.lblEffectiveDateValue, 1, 0)
        Me.tlpCommandButtons.Controls.Add(Me.lblEndDate, 2, 0)
        Me.tlpCommandButtons.Controls.Add(Me.lblEndDateValue, 3, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnOK, 5, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnCancel, 6, 0)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 113)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(752, 28)
        Me.tlpCommandButtons.TabIndex = 1
        '
        'lblEffectiveDate
        '
        Me.lblEffectiveDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEffectiveDate.Location = New System.Drawing.Point(3, 4)
        Me.lblEffectiveDate.Name = "lblEffectiveDate"
        Me.lblEffectiveDate.Size = New System.Drawing.Size(170, 19)
        Me.lblEffectiveDate.TabIndex = 0
        Me.lblEffectiveDate.Text = "Current Question Active Date"
        Me.lblEffectiveDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEffectiveDateValue
        '
        Me.lblEffectiveDateValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEffectiveDateValue.Location = New System.Drawing.Point(179, 4)
        Me.lblEffectiveDateValue.Name = "lblEffectiveDateValue"
        Me.lblEffectiveDateValue.Size = New System.Drawing.Size(68, 19)
        Me.lblEffectiveDateValue.TabIndex = 1
        Me.lblEffectiveDateValue.Text = "ActiveDate"
        Me.lblEffectiveDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndDate
        '
        Me.lblEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDate.Location = New System.Drawing.Point(253, 4)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(165, 19)
        Me.lblEndDate.TabIndex = 2
        Me.lblEndDate.Text = "Current Question Inactive Date"
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndDateValue
        '
        Me.lblEndDateValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEndDateValue.Location = New System.Drawing.Point(424, 4)
        Me.lblEndDateValue.Name = "lblEndDateValue"
        Me.lblEndDateValue.Size = New System.Drawing.Size(71, 19)
        Me.lblEndDateValue.TabIndex = 3
        Me.lblEndDateValue.Text = "InactiveDate"
        Me.lblEndDateValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(595, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 22)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'grpQuestions
        '
        Me.grpQuestions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpQuestions.Controls.Add(Me.dgvResults)
        Me.grpQuestions.Location = New System.Drawing.Point(3, 3)
        Me.grpQuestions.Name = "grpQuestions"
        Me.grpQuestions.Size = New System.Drawing.Size(746, 107)
        Me.grpQuestions.TabIndex = 2
        Me.grpQuestions.TabStop = False
        Me.grpQuestions.Text = "Questions"
        '
        'dgvResults
        '
        Me.dgvResults.AllowUserToAddRows = False
        Me.dgvResults.AllowUserToDeleteRows = False
        Me.dgvResults.AllowUserToResizeColumns = True
        Me.dgvResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvResults.EditColor = System.Drawing.SystemColors.Window
        Me.dgvResults.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvResults.Location = New System.Drawing.Point(6, 16)
        Me.dgvResults.Name = "dgvResults"
        Me.dgvResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvResults.Size = New System.Drawing.Size(734, 85)
        Me.dgvResults.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(675, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 22)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmInterviewAgencyTargettingQuestions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(777, 153)
        Me.Controls.Add(Me.tlpLayout)
        Me.MinimumSize = New System.Drawing.Size(650, 180)
        Me.Name = "frmInterviewAgencyTargettingQuestions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "frmInterviewAgencyTargettingQuestions"
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.grpQuestions.ResumeLayout(False)
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
