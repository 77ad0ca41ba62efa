Imports WIC.Windows.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlQuestionEdit
    Inherits WIC.Windows.Common.BaseUserControl

    Friend WithEvents lblName As LabelControl
    Friend WithEvents txtName As TextBoxControl
    Friend WithEvents lblQuestion As LabelControl
    Friend WithEvents txtQuestion As TextBoxControl
    Friend WithEvents tplLayout As TableLayoutPanelControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tplLayout = New WIC.Windows.Common.TableLayoutPanelControl
        Me.lblQuestion = New WIC.Windows.Common.LabelControl
        Me.lblName = New WIC.Windows.Common.LabelControl
        Me.txtName = New WIC.Windows.Common.TextBoxControl
        Me.txtQuestion = New WIC.Windows.Common.TextBoxControl
        Me.tplLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'tplLayout
        '
        Me.tplLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tplLayout.ColumnCount = 2
        Me.tplLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.tplLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tplLayout.Controls.Add(Me.lblQuestion, 0, 1)
        Me.tplLayout.Controls.Add(Me.lblName, 0, 0)
        Me.tplLayout.Controls.Add(Me.txtName, 1, 0)
        Me.tplLayout.Controls.Add(Me.txtQuestion, 1, 1)
        Me.tplLayout.Location = New System.Drawing.Point(0, 0)
        Me.tplLayout.Name = "tplLayout"
        Me.tplLayout.RowCount = 2
        Me.tplLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tplLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tplLayout.Size = New System.Drawing.Size(433, 97)
        Me.tplLayout.TabIndex = 0
        '
        'lblQuestion
        '
        Me.lblQuestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblQuestion.Location = New System.Drawing.Point(3, 30)
        Me.lblQuestion.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(47, 18)
        Me.lblQuestion.TabIndex = 3
        Me.lblQuestion.Text = "Text"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName
        '
        Me.lblName.Anchor = CType(System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblName.Location = New System.Drawing.Point(3, 6)
        Me.lblName.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(47, 18)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Anchor = CType(System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(56, 3)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.Size = New System.Drawing.Size(374, 20)
        Me.txtName.TabIndex = 2
        Me.txtName.Tag = "txtName"
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtQuestion
        '
        Me.txtQuestion.AcceptsReturn = True
        Me.txtQuestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtQuestion.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuestion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQuestion.Location = New System.Drawing.Point(56, 30)
        Me.txtQuestion.Margin = New System.Windows.Forms.Padding(3, 3, 3, 7)
        Me.txtQuestion.MaxLength = 4000
        Me.txtQuestion.Multiline = True
        Me.txtQuestion.Name = "txtQuestion"
        Me.txtQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuestion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQuestion.Size = New System.Drawing.Size(374, 60)
        Me.txtQuestion.TabIndex = 4
        Me.txtQuestion.Tag = "txtQuestion"
        Me.txtQuestion.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtQuestion.WordWrap = True
        '
        'ctlQuestionEdit
        '
        Me.Controls.Add(Me.tplLayout)
        Me.Name = "ctlQuestionEdit"
        Me.Size = New System.Drawing.Size(433, 97)
        Me.tplLayout.ResumeLayout(False)
        Me.tplLayout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
