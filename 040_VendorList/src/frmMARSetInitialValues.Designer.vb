<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMARSetInitialValues
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMARSetInitialValues))
        Me.cboPeerGroups = New System.Windows.Forms.ComboBox
        Me.lblPeerGroup = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.dgvInitialMARValues = New System.Windows.Forms.DataGridView
        Me.PeerGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurrentMAR = New Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        CType(Me.dgvInitialMARValues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboPeerGroups
        '
        Me.cboPeerGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeerGroups.Items.AddRange(New Object() {"Peer Group 1"})
        Me.cboPeerGroups.Location = New System.Drawing.Point(147, 21)
        Me.cboPeerGroups.Name = "cboPeerGroups"
        Me.cboPeerGroups.Size = New System.Drawing.Size(224, 21)
        Me.cboPeerGroups.TabIndex = 1
        Me.cboPeerGroups.Tag = "BaseFoodCategory"
        '
        'lblPeerGroup
        '
        Me.lblPeerGroup.Location = New System.Drawing.Point(29, 19)
        Me.lblPeerGroup.Name = "lblPeerGroup"
        Me.lblPeerGroup.Size = New System.Drawing.Size(108, 23)
        Me.lblPeerGroup.TabIndex = 39
        Me.lblPeerGroup.Text = "Peer Group"
        Me.lblPeerGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(308, 365)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 41
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(227, 365)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 40
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'dgvInitialMARValues
        '
        Me.dgvInitialMARValues.AllowUserToAddRows = False
        Me.dgvInitialMARValues.AllowUserToDeleteRows = False
        Me.dgvInitialMARValues.AllowUserToResizeRows = False
        Me.dgvInitialMARValues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInitialMARValues.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PeerGroup, Me.Cat, Me.Category, Me.CurrentMAR})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvInitialMARValues.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvInitialMARValues.Location = New System.Drawing.Point(10, 19)
        Me.dgvInitialMARValues.Name = "dgvInitialMARValues"
        Me.dgvInitialMARValues.RowHeadersVisible = False
        Me.dgvInitialMARValues.Size = New System.Drawing.Size(339, 276)
        Me.dgvInitialMARValues.StandardTab = True
        Me.dgvInitialMARValues.TabIndex = 42
        '
        'PeerGroup
        '
        Me.PeerGroup.DataPropertyName = "PeerGroup"
        Me.PeerGroup.HeaderText = "PeerGroup"
        Me.PeerGroup.Name = "PeerGroup"
        Me.PeerGroup.ReadOnly = True
        Me.PeerGroup.Visible = False
        '
        'Cat
        '
        Me.Cat.DataPropertyName = "Cat"
        Me.Cat.HeaderText = "Cat"
        Me.Cat.Name = "Cat"
        Me.Cat.ReadOnly = True
        Me.Cat.Visible = False
        '
        'Category
        '
        Me.Category.DataPropertyName = "CatDesc"
        Me.Category.HeaderText = "Category"
        Me.Category.Name = "Category"
        Me.Category.ReadOnly = True
        Me.Category.Width = 190
        '
        'CurrentMAR
        '
        Me.CurrentMAR.DataPropertyName = "CurrentMAR"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = "0"
        Me.CurrentMAR.DefaultCellStyle = DataGridViewCellStyle2
        Me.CurrentMAR.DefaultNewRowValue = resources.GetObject("CurrentMAR.DefaultNewRowValue")
        Me.CurrentMAR.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.[Default]
        Me.CurrentMAR.HeaderText = "Current MAR"
        Me.CurrentMAR.MaskInput = "{currency:3.2}"
        Me.CurrentMAR.Name = "CurrentMAR"
        Me.CurrentMAR.PadChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CurrentMAR.PromptChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CurrentMAR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CurrentMAR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CurrentMAR.SpinButtonAlignment = Infragistics.Win.SpinButtonDisplayStyle.None
        Me.CurrentMAR.Width = 95
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvInitialMARValues)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 304)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Categories with Initial MAR Values Needed"
        '
        'frmMARSetInitialValues
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(401, 403)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblPeerGroup)
        Me.Controls.Add(Me.cboPeerGroups)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMARSetInitialValues"
        Me.Text = "Set Initial MAR Values"
        CType(Me.dgvInitialMARValues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboPeerGroups As System.Windows.Forms.ComboBox
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents dgvInitialMARValues As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PeerGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentMAR As Infragistics.Win.UltraDataGridView.UltraCurrencyEditorColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
