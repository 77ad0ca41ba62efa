Namespace Global.WIC.Windows.CaseloadMgmt

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmCountyCaseloads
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
            Me.lblFiscalYear = New System.Windows.Forms.Label
            Me.cboFiscalYears = New System.Windows.Forms.ComboBox
            Me.grpCounties = New System.Windows.Forms.GroupBox
            Me.dgCounties = New System.Windows.Forms.DataGridView
            Me.colCountyCode = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.colCountyName = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.colCountyEstimatedEligibles = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.colCountyAffirmativeActionScore = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.grpMunicipalities = New System.Windows.Forms.GroupBox
            Me.dgMunicipalities = New System.Windows.Forms.DataGridView
            Me.colMunicipalityCode = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.colMunicipalityEstimatedEligibles = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.colMunicipalityAffirmativeActionScore = New System.Windows.Forms.DataGridViewTextBoxColumn
            Me.btnOK = New System.Windows.Forms.Button
            Me.btnCancel = New System.Windows.Forms.Button
            Me.grpCounties.SuspendLayout()
            CType(Me.dgCounties, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.grpMunicipalities.SuspendLayout()
            CType(Me.dgMunicipalities, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'lblFiscalYear
            '
            Me.lblFiscalYear.AutoSize = True
            Me.lblFiscalYear.Location = New System.Drawing.Point(12, 15)
            Me.lblFiscalYear.Name = "lblFiscalYear"
            Me.lblFiscalYear.Size = New System.Drawing.Size(63, 13)
            Me.lblFiscalYear.TabIndex = 0
            Me.lblFiscalYear.Text = "Fiscal Year:"
            '
            'cboFiscalYears
            '
            Me.cboFiscalYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cboFiscalYears.FormattingEnabled = True
            Me.cboFiscalYears.Location = New System.Drawing.Point(85, 12)
            Me.cboFiscalYears.Name = "cboFiscalYears"
            Me.cboFiscalYears.Size = New System.Drawing.Size(100, 21)
            Me.cboFiscalYears.TabIndex = 1
            '
            'grpCounties
            '
            Me.grpCounties.Controls.Add(Me.dgCounties)
            Me.grpCounties.Location = New System.Drawing.Point(12, 42)
            Me.grpCounties.Name = "grpCounties"
            Me.grpCounties.Size = New System.Drawing.Size(560, 200)
            Me.grpCounties.TabIndex = 2
            Me.grpCounties.TabStop = False
            Me.grpCounties.Text = "Counties"
            '
            'dgCounties
            '
            Me.dgCounties.AllowUserToAddRows = False
            Me.dgCounties.AllowUserToDeleteRows = False
            Me.dgCounties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCountyCode, Me.colCountyName, Me.colCountyEstimatedEligibles, Me.colCountyAffirmativeActionScore})
            Me.dgCounties.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dgCounties.Name = "dgCounties"
            Me.dgCounties.RowHeadersVisible = False
            Me.dgCounties.TabIndex = 0
            '
            'colCountyCode
            '
            Me.colCountyCode.DataPropertyName = "CountyCode"
            Me.colCountyCode.HeaderText = "County"
            Me.colCountyCode.Name = "colCountyCode"
            Me.colCountyCode.ReadOnly = True
            Me.colCountyCode.Width = 70
            '
            'colCountyName
            '
            Me.colCountyName.DataPropertyName = "CountyName"
            Me.colCountyName.HeaderText = "Name"
            Me.colCountyName.Name = "colCountyName"
            Me.colCountyName.ReadOnly = True
            Me.colCountyName.Width = 180
            '
            'colCountyEstimatedEligibles
            '
            Me.colCountyEstimatedEligibles.DataPropertyName = "EstimatedEligiblesBalanceAmount"
            Me.colCountyEstimatedEligibles.HeaderText = "Estimated Eligibles"
            Me.colCountyEstimatedEligibles.Name = "colCountyEstimatedEligibles"
            Me.colCountyEstimatedEligibles.Width = 140
            '
            'colCountyAffirmativeActionScore
            '
            Me.colCountyAffirmativeActionScore.DataPropertyName = "AffirmativeActionScore"
            Me.colCountyAffirmativeActionScore.HeaderText = "Affirmative Action Score"
            Me.colCountyAffirmativeActionScore.Name = "colCountyAffirmativeActionScore"
            Me.colCountyAffirmativeActionScore.Width = 150
            '
            'grpMunicipalities
            '
            Me.grpMunicipalities.Controls.Add(Me.dgMunicipalities)
            Me.grpMunicipalities.Location = New System.Drawing.Point(12, 248)
            Me.grpMunicipalities.Name = "grpMunicipalities"
            Me.grpMunicipalities.Size = New System.Drawing.Size(560, 200)
            Me.grpMunicipalities.TabIndex = 3
            Me.grpMunicipalities.TabStop = False
            Me.grpMunicipalities.Text = "Municipalities"
            '
            'dgMunicipalities
            '
            Me.dgMunicipalities.AllowUserToAddRows = False
            Me.dgMunicipalities.AllowUserToDeleteRows = False
            Me.dgMunicipalities.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMunicipalityCode, Me.colMunicipalityEstimatedEligibles, Me.colMunicipalityAffirmativeActionScore})
            Me.dgMunicipalities.Dock = System.Windows.Forms.DockStyle.Fill
            Me.dgMunicipalities.Name = "dgMunicipalities"
            Me.dgMunicipalities.RowHeadersVisible = False
            Me.dgMunicipalities.TabIndex = 0
            '
            'colMunicipalityCode
            '
            Me.colMunicipalityCode.DataPropertyName = "LegalMunicipalityCode"
            Me.colMunicipalityCode.HeaderText = "Municipality"
            Me.colMunicipalityCode.Name = "colMunicipalityCode"
            Me.colMunicipalityCode.ReadOnly = True
            Me.colMunicipalityCode.Width = 250
            '
            'colMunicipalityEstimatedEligibles
            '
            Me.colMunicipalityEstimatedEligibles.DataPropertyName = "EstimatedEligiblesBalanceAmount"
            Me.colMunicipalityEstimatedEligibles.HeaderText = "Estimated Eligibles"
            Me.colMunicipalityEstimatedEligibles.Name = "colMunicipalityEstimatedEligibles"
            Me.colMunicipalityEstimatedEligibles.Width = 140
            '
            'colMunicipalityAffirmativeActionScore
            '
            Me.colMunicipalityAffirmativeActionScore.DataPropertyName = "AffirmativeActionScore"
            Me.colMunicipalityAffirmativeActionScore.HeaderText = "Affirmative Action Score"
            Me.colMunicipalityAffirmativeActionScore.Name = "colMunicipalityAffirmativeActionScore"
            Me.colMunicipalityAffirmativeActionScore.Width = 150
            '
            'btnOK
            '
            Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnOK.Location = New System.Drawing.Point(416, 458)
            Me.btnOK.Name = "btnOK"
            Me.btnOK.Size = New System.Drawing.Size(75, 23)
            Me.btnOK.TabIndex = 4
            Me.btnOK.Text = "OK"
            '
            'btnCancel
            '
            Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
            Me.btnCancel.Location = New System.Drawing.Point(497, 458)
            Me.btnCancel.Name = "btnCancel"
            Me.btnCancel.Size = New System.Drawing.Size(75, 23)
            Me.btnCancel.TabIndex = 5
            Me.btnCancel.Text = "Cancel"
            '
            'frmCountyCaseloads
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.CancelButton = Me.btnCancel
            Me.ClientSize = New System.Drawing.Size(584, 493)
            Me.Controls.Add(Me.lblFiscalYear)
            Me.Controls.Add(Me.cboFiscalYears)
            Me.Controls.Add(Me.grpCounties)
            Me.Controls.Add(Me.grpMunicipalities)
            Me.Controls.Add(Me.btnOK)
            Me.Controls.Add(Me.btnCancel)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmCountyCaseloads"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Estimated Caseload(County)"
            Me.grpCounties.ResumeLayout(False)
            CType(Me.dgCounties, System.ComponentModel.ISupportInitialize).EndInit()
            Me.grpMunicipalities.ResumeLayout(False)
            CType(Me.dgMunicipalities, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents lblFiscalYear As System.Windows.Forms.Label
        Friend WithEvents cboFiscalYears As System.Windows.Forms.ComboBox
        Friend WithEvents grpCounties As System.Windows.Forms.GroupBox
        Friend WithEvents dgCounties As System.Windows.Forms.DataGridView
        Friend WithEvents colCountyCode As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colCountyName As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colCountyEstimatedEligibles As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colCountyAffirmativeActionScore As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents grpMunicipalities As System.Windows.Forms.GroupBox
        Friend WithEvents dgMunicipalities As System.Windows.Forms.DataGridView
        Friend WithEvents colMunicipalityCode As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colMunicipalityEstimatedEligibles As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents colMunicipalityAffirmativeActionScore As System.Windows.Forms.DataGridViewTextBoxColumn
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnCancel As System.Windows.Forms.Button
    End Class

End Namespace
