<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTFoodAdjWiz_FormulaReplacement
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnSendEbtData = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblAmountRecovered = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblNewFormulaDesc = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBenefit_Period = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFormula = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmount_Issued = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmount_Returned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReturned_in_Reconstituted_Ounces = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAmount_Recovered = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRecovered_in_Reconstituted_Ounces = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal_Oz_Avail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCans_Available = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCans_to_Issue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrigDirectShip = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDirectShip = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCurrent = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBenefit_Period, Me.colFormula, Me.colAmount_Issued, Me.colAmount_Returned, Me.colReturned_in_Reconstituted_Ounces, Me.colAmount_Recovered, Me.colRecovered_in_Reconstituted_Ounces, Me.colTotal_Oz_Avail, Me.colCans_Available, Me.colCans_to_Issue, Me.colOrigDirectShip, Me.colDirectShip, Me.colCurrent})
        Me.dgv.Location = New System.Drawing.Point(8, 61)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(937, 231)
        Me.dgv.TabIndex = 0
        '
        'btnSendEbtData
        '
        Me.btnSendEbtData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendEbtData.Location = New System.Drawing.Point(677, 311)
        Me.btnSendEbtData.Name = "btnSendEbtData"
        Me.btnSendEbtData.Size = New System.Drawing.Size(109, 23)
        Me.btnSendEbtData.TabIndex = 1
        Me.btnSendEbtData.Text = "Send EBT Data"
        Me.btnSendEbtData.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(823, 311)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblAmountRecovered
        '
        Me.lblAmountRecovered.AutoSize = True
        Me.lblAmountRecovered.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountRecovered.Location = New System.Drawing.Point(9, 13)
        Me.lblAmountRecovered.Name = "lblAmountRecovered"
        Me.lblAmountRecovered.Size = New System.Drawing.Size(345, 13)
        Me.lblAmountRecovered.TabIndex = 3
        Me.lblAmountRecovered.Text = "Select the Amount Recovered cell to toggle/edit the amount recovered."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(341, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Select the Cans to Issue cell to toggle/edit the additional cans to issue."
        '
        'lblNewFormulaDesc
        '
        Me.lblNewFormulaDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNewFormulaDesc.AutoSize = True
        Me.lblNewFormulaDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFormulaDesc.Location = New System.Drawing.Point(532, 35)
        Me.lblNewFormulaDesc.Name = "lblNewFormulaDesc"
        Me.lblNewFormulaDesc.Size = New System.Drawing.Size(97, 13)
        Me.lblNewFormulaDesc.TabIndex = 5
        Me.lblNewFormulaDesc.Text = "New Formula Desc"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(532, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "New Formula:"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Benefit_Period"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Benefit Period "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 110
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Formula"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Formula"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 140
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Amount_Issued"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Amount Issued"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Amount_Returned"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Amount Returned"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Returned_in_Reconstituted_Ounces"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Returned in Reconstituted Ounces"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Amount_Recovered"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Amount Recovered"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Recovered_in_Reconstituted_Ounces"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Recovered in Reconstituted Ounces"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Total_Oz_Avail"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Total Ounces Available"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Cans_Available"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Cans of Formula Available to Issue"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Cans_to_Issue"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Cans to Issue"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "OrigDirectShip"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Orig Direct Ship"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Visible = False
        Me.DataGridViewCheckBoxColumn1.Width = 40
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.DataPropertyName = "DirectShip"
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Direct Ship"
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Width = 40
        '
        'colBenefit_Period
        '
        Me.colBenefit_Period.DataPropertyName = "Benefit_Period"
        Me.colBenefit_Period.HeaderText = "Benefit Period "
        Me.colBenefit_Period.Name = "colBenefit_Period"
        Me.colBenefit_Period.Width = 110
        '
        'colFormula
        '
        Me.colFormula.DataPropertyName = "Formula"
        Me.colFormula.HeaderText = "Formula"
        Me.colFormula.Name = "colFormula"
        Me.colFormula.Width = 140
        '
        'colAmount_Issued
        '
        Me.colAmount_Issued.DataPropertyName = "Amount_Issued"
        DataGridViewCellStyle7.Format = "0.##"
        Me.colAmount_Issued.DefaultCellStyle = DataGridViewCellStyle7
        Me.colAmount_Issued.HeaderText = "Amount Issued"
        Me.colAmount_Issued.Name = "colAmount_Issued"
        Me.colAmount_Issued.Width = 60
        '
        'colAmount_Returned
        '
        Me.colAmount_Returned.DataPropertyName = "Amount_Returned"
        DataGridViewCellStyle8.Format = "0.##"
        Me.colAmount_Returned.DefaultCellStyle = DataGridViewCellStyle8
        Me.colAmount_Returned.HeaderText = "Amount Returned"
        Me.colAmount_Returned.Name = "colAmount_Returned"
        Me.colAmount_Returned.Width = 60
        '
        'colReturned_in_Reconstituted_Ounces
        '
        Me.colReturned_in_Reconstituted_Ounces.DataPropertyName = "Returned_in_Reconstituted_Ounces"
        DataGridViewCellStyle9.Format = "0.##"
        Me.colReturned_in_Reconstituted_Ounces.DefaultCellStyle = DataGridViewCellStyle9
        Me.colReturned_in_Reconstituted_Ounces.HeaderText = "Returned in Reconstituted Ounces"
        Me.colReturned_in_Reconstituted_Ounces.Name = "colReturned_in_Reconstituted_Ounces"
        '
        'colAmount_Recovered
        '
        Me.colAmount_Recovered.DataPropertyName = "Amount_Recovered"
        DataGridViewCellStyle10.Format = "0.##"
        Me.colAmount_Recovered.DefaultCellStyle = DataGridViewCellStyle10
        Me.colAmount_Recovered.HeaderText = "Amount Recovered"
        Me.colAmount_Recovered.Name = "colAmount_Recovered"
        Me.colAmount_Recovered.Width = 60
        '
        'colRecovered_in_Reconstituted_Ounces
        '
        Me.colRecovered_in_Reconstituted_Ounces.DataPropertyName = "Recovered_in_Reconstituted_Ounces"
        DataGridViewCellStyle11.Format = "0.##"
        Me.colRecovered_in_Reconstituted_Ounces.DefaultCellStyle = DataGridViewCellStyle11
        Me.colRecovered_in_Reconstituted_Ounces.HeaderText = "Recovered in Reconstituted Ounces"
        Me.colRecovered_in_Reconstituted_Ounces.Name = "colRecovered_in_Reconstituted_Ounces"
        '
        'colTotal_Oz_Avail
        '
        Me.colTotal_Oz_Avail.DataPropertyName = "Total_Oz_Avail"
        DataGridViewCellStyle15.Format = "0.##"
        Me.colTotal_Oz_Avail.DefaultCellStyle = DataGridViewCellStyle15
        Me.colTotal_Oz_Avail.HeaderText = "Total Ounces Available"
        Me.colTotal_Oz_Avail.Name = "colTotal_Oz_Avail"
        '
        'colCans_Available
        '
        Me.colCans_Available.DataPropertyName = "Cans_Available"
        DataGridViewCellStyle16.Format = "0.##"
        Me.colCans_Available.DefaultCellStyle = DataGridViewCellStyle16
        Me.colCans_Available.HeaderText = "Cans of Formula Available to Issue"
        Me.colCans_Available.Name = "colCans_Available"
        '
        'colCans_to_Issue
        '
        Me.colCans_to_Issue.DataPropertyName = "Cans_to_Issue"
        Me.colCans_to_Issue.HeaderText = "Cans to Issue"
        Me.colCans_to_Issue.Name = "colCans_to_Issue"
        Me.colCans_to_Issue.Width = 60
        '
        'colOrigDirectShip
        '
        Me.colOrigDirectShip.DataPropertyName = "OrigDirectShip"
        Me.colOrigDirectShip.HeaderText = "Orig Direct Ship"
        Me.colOrigDirectShip.Name = "colOrigDirectShip"
        Me.colOrigDirectShip.Visible = False
        Me.colOrigDirectShip.Width = 40
        '
        'colDirectShip
        '
        Me.colDirectShip.DataPropertyName = "DirectShip"
        Me.colDirectShip.HeaderText = "Direct Ship"
        Me.colDirectShip.Name = "colDirectShip"
        Me.colDirectShip.Width = 40
        '
        'colCurrent
        '
        Me.colCurrent.DataPropertyName = "Current"
        Me.colCurrent.HeaderText = "current"
        Me.colCurrent.Name = "colCurrent"
        Me.colCurrent.ReadOnly = True
        Me.colCurrent.Visible = False
        Me.colCurrent.Width = 40
        '
        'frmEBTFoodAdjWiz_FormulaReplacement
        '
        Me.AcceptButton = Me.btnSendEbtData
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(951, 343)
        Me.Controls.Add(Me.lblNewFormulaDesc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblAmountRecovered)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSendEbtData)
        Me.Controls.Add(Me.dgv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEBTFoodAdjWiz_FormulaReplacement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Formula Replacement"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnSendEbtData As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblAmountRecovered As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNewFormulaDesc As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colBenefit_Period As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFormula As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount_Issued As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount_Returned As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReturned_in_Reconstituted_Ounces As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount_Recovered As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRecovered_in_Reconstituted_Ounces As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal_Oz_Avail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCans_Available As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCans_to_Issue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrigDirectShip As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDirectShip As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colCurrent As System.Windows.Forms.DataGridViewCheckBoxColumn

End Class
