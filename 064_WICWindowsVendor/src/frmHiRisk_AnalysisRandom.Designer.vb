<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHiRisk_AnalysisRandom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHiRisk_AnalysisRandom))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cmnuDgv = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnuDgv_DeleteRow = New System.Windows.Forms.ToolStripMenuItem
        Me.lblHiRiskPerc = New System.Windows.Forms.Label
        Me.lblVendorsNum = New System.Windows.Forms.Label
        Me.lblHiRiskNum = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbRandomRisk = New WIC.Windows.Common.PercentControl
        Me.cmnuDgv.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(137, 182)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(39, 182)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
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
        'lblHiRiskPerc
        '
        Me.lblHiRiskPerc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiRiskPerc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHiRiskPerc.Location = New System.Drawing.Point(166, 63)
        Me.lblHiRiskPerc.Name = "lblHiRiskPerc"
        Me.lblHiRiskPerc.Size = New System.Drawing.Size(54, 13)
        Me.lblHiRiskPerc.TabIndex = 56
        Me.lblHiRiskPerc.Text = "0.0%"
        Me.lblHiRiskPerc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVendorsNum
        '
        Me.lblVendorsNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendorsNum.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorsNum.Location = New System.Drawing.Point(168, 40)
        Me.lblVendorsNum.Name = "lblVendorsNum"
        Me.lblVendorsNum.Size = New System.Drawing.Size(34, 13)
        Me.lblVendorsNum.TabIndex = 55
        Me.lblVendorsNum.Text = "0"
        Me.lblVendorsNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHiRiskNum
        '
        Me.lblHiRiskNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiRiskNum.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblHiRiskNum.Location = New System.Drawing.Point(168, 20)
        Me.lblHiRiskNum.Name = "lblHiRiskNum"
        Me.lblHiRiskNum.Size = New System.Drawing.Size(34, 13)
        Me.lblHiRiskNum.TabIndex = 54
        Me.lblHiRiskNum.Text = "0"
        Me.lblHiRiskNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(96, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Percentage"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(85, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Total Vendors"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(63, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "High Risk Vendors"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(26, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 36)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Assign Random Risk up to This Percentage"
        '
        'tbRandomRisk
        '
        Me.tbRandomRisk.Location = New System.Drawing.Point(152, 113)
        Me.tbRandomRisk.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.tbRandomRisk.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.tbRandomRisk.Name = "tbRandomRisk"
        Me.tbRandomRisk.Size = New System.Drawing.Size(57, 20)
        Me.tbRandomRisk.TabIndex = 1
        Me.tbRandomRisk.Tag = "TBRandomRisk"
        Me.tbRandomRisk.Text = "0%"
        Me.tbRandomRisk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbRandomRisk.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'frmHiRisk_AnalysisRandom
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(224, 217)
        Me.Controls.Add(Me.tbRandomRisk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblVendorsNum)
        Me.Controls.Add(Me.lblHiRiskPerc)
        Me.Controls.Add(Me.lblHiRiskNum)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHiRisk_AnalysisRandom"
        Me.Tag = ""
        Me.Text = "Assign Random Risk"
        Me.cmnuDgv.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cmnuDgv As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuDgv_DeleteRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblHiRiskPerc As System.Windows.Forms.Label
    Friend WithEvents lblVendorsNum As System.Windows.Forms.Label
    Friend WithEvents lblHiRiskNum As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbRandomRisk As WIC.Windows.Common.PercentControl
End Class
