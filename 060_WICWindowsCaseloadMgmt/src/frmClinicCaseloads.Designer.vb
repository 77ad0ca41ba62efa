Partial Public Class frmClinicCaseloads
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Used by the Windows Form Designer 
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnNewYear As System.Windows.Forms.Button
    Friend WithEvents lblNewYear As System.Windows.Forms.Label
    Friend WithEvents colTotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents colChildren As System.Windows.Forms.ColumnHeader
    Friend WithEvents colInfants As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLocalAgency As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPregnant As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPostpartum As System.Windows.Forms.ColumnHeader
    Friend WithEvents dgEstimatedEligibles As WIC.Windows.Common.DataGrid
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cboFiscalYears As System.Windows.Forms.ComboBox
    Friend WithEvents dgHighRiskGoals As WIC.Windows.Common.DataGrid
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utcCaseLoads As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClinicCaseloads))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.dgEstimatedEligibles = New WIC.Windows.Common.DataGrid
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.dgHighRiskGoals = New WIC.Windows.Common.DataGrid
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNewYear = New System.Windows.Forms.Button
        Me.cboFiscalYears = New System.Windows.Forms.ComboBox
        Me.lblNewYear = New System.Windows.Forms.Label
        Me.colTotal = New System.Windows.Forms.ColumnHeader
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.colChildren = New System.Windows.Forms.ColumnHeader
        Me.colInfants = New System.Windows.Forms.ColumnHeader
        Me.colLocalAgency = New System.Windows.Forms.ColumnHeader
        Me.colPregnant = New System.Windows.Forms.ColumnHeader
        Me.colPostpartum = New System.Windows.Forms.ColumnHeader
        Me.btnOK = New System.Windows.Forms.Button
        Me.utcCaseLoads = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.dgEstimatedEligibles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.dgHighRiskGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcCaseLoads, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcCaseLoads.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.dgEstimatedEligibles)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(486, 300)
        '
        'dgEstimatedEligibles
        '
        Me.dgEstimatedEligibles.AllowSorting = False
        Me.dgEstimatedEligibles.BackgroundColor = System.Drawing.Color.White
        Me.dgEstimatedEligibles.CaptionVisible = False
        Me.dgEstimatedEligibles.DataMember = ""
        Me.dgEstimatedEligibles.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgEstimatedEligibles.Location = New System.Drawing.Point(4, 4)
        Me.dgEstimatedEligibles.Mode = WIC.Windows.Common.SelectionMode.CELL_SELECT
        Me.dgEstimatedEligibles.Name = "dgEstimatedEligibles"
        Me.dgEstimatedEligibles.ReadOnly = True
        Me.dgEstimatedEligibles.RowHeadersVisible = False
        Me.dgEstimatedEligibles.Size = New System.Drawing.Size(476, 292)
        Me.dgEstimatedEligibles.TabIndex = 0
        Me.dgEstimatedEligibles.Tag = "Funds"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.dgHighRiskGoals)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(486, 300)
        '
        'dgHighRiskGoals
        '
        Me.dgHighRiskGoals.AllowNavigation = False
        Me.dgHighRiskGoals.AllowSorting = False
        Me.dgHighRiskGoals.BackgroundColor = System.Drawing.Color.White
        Me.dgHighRiskGoals.CaptionVisible = False
        Me.dgHighRiskGoals.DataMember = ""
        Me.dgHighRiskGoals.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHighRiskGoals.Location = New System.Drawing.Point(4, 4)
        Me.dgHighRiskGoals.Mode = WIC.Windows.Common.SelectionMode.CELL_SELECT
        Me.dgHighRiskGoals.Name = "dgHighRiskGoals"
        Me.dgHighRiskGoals.ReadOnly = True
        Me.dgHighRiskGoals.RowHeadersVisible = False
        Me.dgHighRiskGoals.Size = New System.Drawing.Size(476, 292)
        Me.dgHighRiskGoals.TabIndex = 0
        Me.dgHighRiskGoals.Tag = "Funds"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(444, 324)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'btnNewYear
        '
        Me.btnNewYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNewYear.Location = New System.Drawing.Point(60, 324)
        Me.btnNewYear.Name = "btnNewYear"
        Me.btnNewYear.Size = New System.Drawing.Size(100, 23)
        Me.btnNewYear.TabIndex = 3
        Me.btnNewYear.Text = "&New Fiscal Year"
        '
        'cboFiscalYears
        '
        Me.cboFiscalYears.DisplayMember = "0"
        Me.cboFiscalYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFiscalYears.Location = New System.Drawing.Point(252, 324)
        Me.cboFiscalYears.Name = "cboFiscalYears"
        Me.cboFiscalYears.Size = New System.Drawing.Size(64, 21)
        Me.cboFiscalYears.TabIndex = 5
        Me.cboFiscalYears.ValueMember = "0"
        '
        'lblNewYear
        '
        Me.lblNewYear.Location = New System.Drawing.Point(184, 324)
        Me.lblNewYear.Name = "lblNewYear"
        Me.lblNewYear.Size = New System.Drawing.Size(64, 21)
        Me.lblNewYear.TabIndex = 4
        Me.lblNewYear.Text = "Fiscal Year"
        Me.lblNewYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'colTotal
        '
        Me.colTotal.Text = "Total"
        Me.colTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'colChildren
        '
        Me.colChildren.Text = "Children"
        Me.colChildren.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'colInfants
        '
        Me.colInfants.Text = "Infants"
        Me.colInfants.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'colLocalAgency
        '
        Me.colLocalAgency.Text = "Clinic"
        Me.colLocalAgency.Width = 151
        '
        'colPregnant
        '
        Me.colPregnant.Text = "Pregnant"
        Me.colPregnant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colPregnant.Width = 65
        '
        'colPostpartum
        '
        Me.colPostpartum.Text = "Postpartum"
        Me.colPostpartum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colPostpartum.Width = 81
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(360, 324)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'utcCaseLoads
        '
        Me.utcCaseLoads.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcCaseLoads.Controls.Add(Me.UltraTabPageControl1)
        Me.utcCaseLoads.Controls.Add(Me.UltraTabPageControl2)
        Me.utcCaseLoads.Location = New System.Drawing.Point(8, 8)
        Me.utcCaseLoads.Name = "utcCaseLoads"
        Me.utcCaseLoads.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcCaseLoads.Size = New System.Drawing.Size(512, 304)
        Me.utcCaseLoads.TabIndex = 0
        Me.utcCaseLoads.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.RightTop
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Estimated Eligibles"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "High Risk Goal"
        Me.utcCaseLoads.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(486, 300)
        '
        'frmClinicCaseloads
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(528, 353)
        Me.Controls.Add(Me.utcCaseLoads)
        Me.Controls.Add(Me.lblNewYear)
        Me.Controls.Add(Me.cboFiscalYears)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNewYear)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClinicCaseloads"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clinic Caseload"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.dgEstimatedEligibles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.dgHighRiskGoals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcCaseLoads, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcCaseLoads.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub 'InitializeComponent

#End Region

End Class
