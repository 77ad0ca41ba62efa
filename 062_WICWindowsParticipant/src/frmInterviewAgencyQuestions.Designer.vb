<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterviewAgencyQuestions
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
    Friend WithEvents SearchFields As WIC.Windows.Participant.ctlInterviewAgencyQuestionSearch
    Friend WithEvents SearchResults As WIC.Windows.Common.SearchResultsControl
    Friend WithEvents grpQuestions As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpSearchCriteria As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents tlpQuestions As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SearchResults = New WIC.Windows.Common.SearchResultsControl()
        Me.grpQuestions = New WIC.Windows.Common.GroupBoxControl()
        Me.tlpQuestions = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.grpSearchCriteria = New WIC.Windows.Common.GroupBoxControl()
        Me.SearchFields = New WIC.Windows.Participant.ctlInterviewAgencyQuestionSearch()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnOK = New WIC.Windows.Common.ButtonControl()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl()
        Me.grpQuestions.SuspendLayout()
        Me.tlpQuestions.SuspendLayout()
        Me.grpSearchCriteria.SuspendLayout()
        Me.tlpLayout.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'SearchResults
        '
        Me.SearchResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SearchResults.Location = New System.Drawing.Point(3, 178)
        Me.SearchResults.Name = "SearchResults"
        Me.SearchResults.ShowAddButton = True
        Me.SearchResults.ShowCommandButtons = True
        Me.SearchResults.ShowCopyButton = True
        Me.SearchResults.ShowDeleteButton = True
        Me.SearchResults.ShowEditButton = True
        Me.SearchResults.ShowMoveButtons = True
        Me.SearchResults.Size = New System.Drawing.Size(943, 211)
        Me.SearchResults.TabIndex = 1
        '
        'grpQuestions
        '
        Me.grpQuestions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpQuestions.Controls.Add(Me.tlpQuestions)
        Me.grpQuestions.Location = New System.Drawing.Point(3, 3)
        Me.grpQuestions.Name = "grpQuestions"
        Me.grpQuestions.Size = New System.Drawing.Size(955, 411)
        Me.grpQuestions.TabIndex = 0
        Me.grpQuestions.TabStop = False
        Me.grpQuestions.Text = "Questions"
        '
        'tlpQuestions
        '
        Me.tlpQuestions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpQuestions.ColumnCount = 1
        Me.tlpQuestions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpQuestions.Controls.Add(Me.grpSearchCriteria, 0, 0)
        Me.tlpQuestions.Controls.Add(Me.SearchResults, 0, 1)
        Me.tlpQuestions.Location = New System.Drawing.Point(3, 16)
        Me.tlpQuestions.Margin = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.tlpQuestions.Name = "tlpQuestions"
        Me.tlpQuestions.RowCount = 2
        Me.tlpQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 175.0!))
        Me.tlpQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpQuestions.Size = New System.Drawing.Size(949, 392)
        Me.tlpQuestions.TabIndex = 0
        '
        'grpSearchCriteria
        '
        Me.grpSearchCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpSearchCriteria.Controls.Add(Me.SearchFields)
        Me.grpSearchCriteria.Location = New System.Drawing.Point(3, 3)
        Me.grpSearchCriteria.Name = "grpSearchCriteria"
        Me.grpSearchCriteria.Size = New System.Drawing.Size(943, 169)
        Me.grpSearchCriteria.TabIndex = 0
        Me.grpSearchCriteria.TabStop = False
        Me.grpSearchCriteria.Text = "Search Criteria"
        '
        'SearchFields
        '
        Me.SearchFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SearchFields.Location = New System.Drawing.Point(6, 19)
        Me.SearchFields.Name = "SearchFields"
        Me.SearchFields.Size = New System.Drawing.Size(931, 144)
        Me.SearchFields.TabIndex = 0
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.grpQuestions, 0, 0)
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Location = New System.Drawing.Point(2, 1)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(961, 447)
        Me.tlpLayout.TabIndex = 1
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpCommandButtons.ColumnCount = 3
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tlpCommandButtons.Controls.Add(Me.btnOK, 1, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnCancel, 2, 0)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 417)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(960, 30)
        Me.tlpCommandButtons.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(803, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 24)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(883, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'frmInterviewAgencyQuestions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(967, 460)
        Me.Controls.Add(Me.tlpLayout)
        Me.MinimumSize = New System.Drawing.Size(975, 487)
        Me.Name = "frmInterviewAgencyQuestions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "frmInterviewAgencyQuestions"
        Me.grpQuestions.ResumeLayout(False)
        Me.tlpQuestions.ResumeLayout(False)
        Me.grpSearchCriteria.ResumeLayout(False)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
