<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHiRisk_CriteriaDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHiRisk_CriteriaDetails))
        Me.lblName = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cmnuDgv = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuDgv_DeleteRow = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.mtbSortOrder = New System.Windows.Forms.MaskedTextBox
        Me.mtbFactor = New System.Windows.Forms.MaskedTextBox
        Me.mtbValue = New System.Windows.Forms.MaskedTextBox
        Me.lblNameValue = New System.Windows.Forms.Label
        Me.lblOperatorValue = New System.Windows.Forms.Label
        Me.lblTipValue = New System.Windows.Forms.Label
        Me.btnRestore = New System.Windows.Forms.Button
        Me.lblSortOrder = New System.Windows.Forms.Label
        Me.lblFactor = New System.Windows.Forms.Label
        Me.lblTip = New System.Windows.Forms.Label
        Me.lblValue = New System.Windows.Forms.Label
        Me.lblOperator = New System.Windows.Forms.Label
        Me.chkInclude = New System.Windows.Forms.CheckBox
        Me.chkAutoAssign = New System.Windows.Forms.CheckBox
        Me.cmnuDgv.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(139, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(604, 246)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(511, 246)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(13, 64)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 12
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(79, 61)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(600, 134)
        Me.txtDescription.TabIndex = 13
        Me.txtDescription.Tag = "Description"
        '
        'cmnuDgv
        '
        Me.cmnuDgv.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnuDgv_DeleteRow})
        Me.cmnuDgv.Name = "cmnuDgv"
        Me.cmnuDgv.Size = New System.Drawing.Size(134, 26)
        '
        'cmnuDgv_DeleteRow
        '
        Me.cmnuDgv_DeleteRow.Name = "cmnuDgv_DeleteRow"
        Me.cmnuDgv_DeleteRow.Size = New System.Drawing.Size(133, 22)
        Me.cmnuDgv_DeleteRow.Text = "Delete Row"
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Controls.Add(Me.mtbSortOrder)
        Me.pnlMain.Controls.Add(Me.mtbFactor)
        Me.pnlMain.Controls.Add(Me.mtbValue)
        Me.pnlMain.Controls.Add(Me.lblNameValue)
        Me.pnlMain.Controls.Add(Me.lblOperatorValue)
        Me.pnlMain.Controls.Add(Me.lblTipValue)
        Me.pnlMain.Controls.Add(Me.btnRestore)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Controls.Add(Me.lblSortOrder)
        Me.pnlMain.Controls.Add(Me.lblFactor)
        Me.pnlMain.Controls.Add(Me.lblTip)
        Me.pnlMain.Controls.Add(Me.lblValue)
        Me.pnlMain.Controls.Add(Me.lblOperator)
        Me.pnlMain.Controls.Add(Me.chkInclude)
        Me.pnlMain.Controls.Add(Me.chkAutoAssign)
        Me.pnlMain.Controls.Add(Me.lblName)
        Me.pnlMain.Controls.Add(Me.lblDescription)
        Me.pnlMain.Controls.Add(Me.txtDescription)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(692, 281)
        Me.pnlMain.TabIndex = 0
        '
        'mtbSortOrder
        '
        Me.mtbSortOrder.Location = New System.Drawing.Point(460, 35)
        Me.mtbSortOrder.Mask = "##0"
        Me.mtbSortOrder.Name = "mtbSortOrder"
        Me.mtbSortOrder.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbSortOrder.Size = New System.Drawing.Size(62, 20)
        Me.mtbSortOrder.TabIndex = 11
        Me.mtbSortOrder.Tag = "Sort Order"
        '
        'mtbFactor
        '
        Me.mtbFactor.Location = New System.Drawing.Point(302, 35)
        Me.mtbFactor.Mask = "9999990.00"
        Me.mtbFactor.Name = "mtbFactor"
        Me.mtbFactor.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbFactor.Size = New System.Drawing.Size(69, 20)
        Me.mtbFactor.TabIndex = 9
        Me.mtbFactor.Tag = "Factor"
        Me.mtbFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mtbValue
        '
        Me.mtbValue.Location = New System.Drawing.Point(180, 35)
        Me.mtbValue.Mask = "#0.00"
        Me.mtbValue.Name = "mtbValue"
        Me.mtbValue.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mtbValue.Size = New System.Drawing.Size(62, 20)
        Me.mtbValue.TabIndex = 7
        Me.mtbValue.Tag = "Value"
        Me.mtbValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNameValue
        '
        Me.lblNameValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNameValue.Location = New System.Drawing.Point(180, 15)
        Me.lblNameValue.Name = "lblNameValue"
        Me.lblNameValue.Size = New System.Drawing.Size(499, 13)
        Me.lblNameValue.TabIndex = 21
        '
        'lblOperatorValue
        '
        Me.lblOperatorValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblOperatorValue.Location = New System.Drawing.Point(67, 35)
        Me.lblOperatorValue.Name = "lblOperatorValue"
        Me.lblOperatorValue.Size = New System.Drawing.Size(45, 13)
        Me.lblOperatorValue.TabIndex = 20
        '
        'lblTipValue
        '
        Me.lblTipValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTipValue.Location = New System.Drawing.Point(67, 15)
        Me.lblTipValue.Name = "lblTipValue"
        Me.lblTipValue.Size = New System.Drawing.Size(52, 13)
        Me.lblTipValue.TabIndex = 19
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(79, 205)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(133, 23)
        Me.btnRestore.TabIndex = 14
        Me.btnRestore.Text = "&Restore Description"
        Me.btnRestore.UseVisualStyleBackColor = True
        '
        'lblSortOrder
        '
        Me.lblSortOrder.AutoSize = True
        Me.lblSortOrder.Location = New System.Drawing.Point(399, 38)
        Me.lblSortOrder.Name = "lblSortOrder"
        Me.lblSortOrder.Size = New System.Drawing.Size(55, 13)
        Me.lblSortOrder.TabIndex = 10
        Me.lblSortOrder.Text = "Sort Order"
        '
        'lblFactor
        '
        Me.lblFactor.AutoSize = True
        Me.lblFactor.Location = New System.Drawing.Point(259, 38)
        Me.lblFactor.Name = "lblFactor"
        Me.lblFactor.Size = New System.Drawing.Size(37, 13)
        Me.lblFactor.TabIndex = 8
        Me.lblFactor.Text = "Factor"
        '
        'lblTip
        '
        Me.lblTip.AutoSize = True
        Me.lblTip.Location = New System.Drawing.Point(9, 15)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(52, 13)
        Me.lblTip.TabIndex = 0
        Me.lblTip.Text = "TIP Code"
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Location = New System.Drawing.Point(140, 38)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(34, 13)
        Me.lblValue.TabIndex = 6
        Me.lblValue.Text = "Value"
        '
        'lblOperator
        '
        Me.lblOperator.AutoSize = True
        Me.lblOperator.Location = New System.Drawing.Point(13, 35)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Size = New System.Drawing.Size(48, 13)
        Me.lblOperator.TabIndex = 4
        Me.lblOperator.Text = "Operator"
        '
        'chkInclude
        '
        Me.chkInclude.AutoSize = True
        Me.chkInclude.Location = New System.Drawing.Point(494, 209)
        Me.chkInclude.Name = "chkInclude"
        Me.chkInclude.Size = New System.Drawing.Size(61, 17)
        Me.chkInclude.TabIndex = 15
        Me.chkInclude.Text = "Include"
        Me.chkInclude.UseVisualStyleBackColor = True
        '
        'chkAutoAssign
        '
        Me.chkAutoAssign.AutoSize = True
        Me.chkAutoAssign.Location = New System.Drawing.Point(561, 209)
        Me.chkAutoAssign.Name = "chkAutoAssign"
        Me.chkAutoAssign.Size = New System.Drawing.Size(82, 17)
        Me.chkAutoAssign.TabIndex = 16
        Me.chkAutoAssign.Text = "Auto Assign"
        Me.chkAutoAssign.UseVisualStyleBackColor = True
        '
        'frmHiRisk_CriteriaDetails
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(692, 281)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHiRisk_CriteriaDetails"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Edit High Risk Criterion"
        Me.cmnuDgv.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmnuDgv As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuDgv_DeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents chkAutoAssign As System.Windows.Forms.CheckBox
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblOperator As System.Windows.Forms.Label
    Friend WithEvents chkInclude As System.Windows.Forms.CheckBox
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents lblSortOrder As System.Windows.Forms.Label
    Friend WithEvents lblFactor As System.Windows.Forms.Label
    Friend WithEvents lblNameValue As System.Windows.Forms.Label
    Friend WithEvents lblOperatorValue As System.Windows.Forms.Label
    Friend WithEvents lblTipValue As System.Windows.Forms.Label
    Friend WithEvents mtbValue As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbSortOrder As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbFactor As System.Windows.Forms.MaskedTextBox
End Class
