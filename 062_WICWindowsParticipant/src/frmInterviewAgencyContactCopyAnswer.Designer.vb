<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterviewAgencyContactCopyAnswer
    Inherits WIC.Windows.Common.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnOK As WIC.Windows.Common.ButtonControl
    Friend WithEvents lbAnswers As WIC.Windows.Common.ListBoxControl
    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New WIC.Windows.Common.ButtonControl
        Me.btnOK = New WIC.Windows.Common.ButtonControl
        Me.lbAnswers = New WIC.Windows.Common.ListBoxControl
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl
        Me.tlpLayout.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(524, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(74, 23)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(444, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(74, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'lbAnswers
        '
        Me.lbAnswers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lbAnswers.Location = New System.Drawing.Point(3, 3)
        Me.lbAnswers.Name = "lbAnswers"
        Me.lbAnswers.Size = New System.Drawing.Size(595, 381)
        Me.lbAnswers.TabIndex = 0
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.lbAnswers, 0, 0)
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Location = New System.Drawing.Point(8, 2)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(601, 420)
        Me.tlpLayout.TabIndex = 2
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
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 390)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(601, 30)
        Me.tlpCommandButtons.TabIndex = 1
        '
        'frmInterviewAgencyCopyAnswer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(617, 433)
        Me.Controls.Add(Me.tlpLayout)
        Me.MinimumSize = New System.Drawing.Size(625, 460)
        Me.Name = "frmInterviewAgencyCopyAnswer"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Copy Answer"
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
