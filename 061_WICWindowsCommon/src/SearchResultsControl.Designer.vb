Partial Class SearchResultsControl
    Inherits BaseUserControl

    Public WithEvents dgvResults As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents tlpMoveButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents btnMoveUp As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnMoveDown As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnView As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnDelete As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnCopy As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnEdit As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnAdd As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnAdvancedOptions As WIC.Windows.Common.ButtonControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnAdvancedOptions = New WIC.Windows.Common.ButtonControl()
        Me.btnDelete = New WIC.Windows.Common.ButtonControl()
        Me.btnCopy = New WIC.Windows.Common.ButtonControl()
        Me.btnEdit = New WIC.Windows.Common.ButtonControl()
        Me.btnAdd = New WIC.Windows.Common.ButtonControl()
        Me.btnView = New WIC.Windows.Common.ButtonControl()
        Me.dgvResults = New WIC.Windows.Common.EditableDataGridView()
        Me.tlpMoveButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnMoveDown = New WIC.Windows.Common.ButtonControl()
        Me.btnMoveUp = New WIC.Windows.Common.ButtonControl()
        Me.tlpLayout.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpMoveButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 2
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Controls.Add(Me.dgvResults, 0, 0)
        Me.tlpLayout.Controls.Add(Me.tlpMoveButtons, 1, 0)
        Me.tlpLayout.Location = New System.Drawing.Point(0, 0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(654, 376)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpCommandButtons.ColumnCount = 7
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.tlpCommandButtons.Controls.Add(Me.btnAdvancedOptions, 6, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnDelete, 4, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnCopy, 3, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnEdit, 2, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnAdd, 1, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnView, 0, 0)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 338)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(600, 38)
        Me.tlpCommandButtons.TabIndex = 2
        '
        'btnAdvancedOptions
        '
        Me.btnAdvancedOptions.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAdvancedOptions.Location = New System.Drawing.Point(476, 7)
        Me.btnAdvancedOptions.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnAdvancedOptions.Name = "btnAdvancedOptions"
        Me.btnAdvancedOptions.Size = New System.Drawing.Size(124, 23)
        Me.btnAdvancedOptions.TabIndex = 5
        Me.btnAdvancedOptions.Text = "Advanced &Options"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnDelete.Location = New System.Drawing.Point(339, 7)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnCopy.Location = New System.Drawing.Point(254, 7)
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.Text = "&Copy"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnEdit.Location = New System.Drawing.Point(169, 7)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "&Edit"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnAdd.Location = New System.Drawing.Point(84, 7)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'btnView
        '
        Me.btnView.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnView.Location = New System.Drawing.Point(0, 7)
        Me.btnView.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(75, 23)
        Me.btnView.TabIndex = 0
        Me.btnView.Text = "&View"
        '
        'dgvResults
        '
        Me.dgvResults.AllowUserToResizeColumns = True
        Me.dgvResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvResults.EditColor = System.Drawing.SystemColors.Window
        Me.dgvResults.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgvResults.Location = New System.Drawing.Point(0, 0)
        Me.dgvResults.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvResults.Name = "dgvResults"
        Me.dgvResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvResults.Size = New System.Drawing.Size(600, 338)
        Me.dgvResults.TabIndex = 0
        Me.dgvResults.Tag = "dgvResults"
        '
        'tlpMoveButtons
        '
        Me.tlpMoveButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpMoveButtons.ColumnCount = 1
        Me.tlpMoveButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMoveButtons.Controls.Add(Me.btnMoveDown, 0, 1)
        Me.tlpMoveButtons.Controls.Add(Me.btnMoveUp, 0, 0)
        Me.tlpMoveButtons.Location = New System.Drawing.Point(600, 0)
        Me.tlpMoveButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMoveButtons.Name = "tlpMoveButtons"
        Me.tlpMoveButtons.RowCount = 2
        Me.tlpMoveButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMoveButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMoveButtons.Size = New System.Drawing.Size(54, 338)
        Me.tlpMoveButtons.TabIndex = 1
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnMoveDown.Location = New System.Drawing.Point(7, 179)
        Me.btnMoveDown.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(40, 40)
        Me.btnMoveDown.TabIndex = 1
        Me.btnMoveDown.Text = "↓"
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnMoveUp.Location = New System.Drawing.Point(7, 119)
        Me.btnMoveUp.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(40, 40)
        Me.btnMoveUp.TabIndex = 0
        Me.btnMoveUp.Text = "↑"
        '
        'SearchResultsControl
        '
        Me.Controls.Add(Me.tlpLayout)
        Me.Name = "SearchResultsControl"
        Me.Size = New System.Drawing.Size(654, 376)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        CType(Me.dgvResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMoveButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
