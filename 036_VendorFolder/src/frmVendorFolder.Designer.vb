Partial Class frmVendorFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tpDocuments As System.Windows.Forms.TabPage
    Friend WithEvents tpFoodPricing As System.Windows.Forms.TabPage
    Friend WithEvents CtlFoodPricing As ctlFoodPricing
    Friend WithEvents tpNotes As System.Windows.Forms.TabPage
    Friend WithEvents CtlNotes As WIC.Windows.Vendor.ctlNotes
    Friend WithEvents tpEventLog As System.Windows.Forms.TabPage
    Friend WithEvents CtlEvents As ctlEvents
    Friend WithEvents tpRedemption As System.Windows.Forms.TabPage
    Friend WithEvents CtlRedemption As ctlRedemption
    Friend WithEvents tpDemographics As System.Windows.Forms.TabPage
    Friend WithEvents CtlDemographics As ctlDemographics
    Friend WithEvents tabVendorFolder As System.Windows.Forms.TabControl
    Friend WithEvents ctlDocumentScanning As WIC.Windows.Vendor.ctlDocumentScanning
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.tpDocuments = New System.Windows.Forms.TabPage()
        Me.ctlDocumentScanning = New WIC.Windows.Vendor.ctlDocumentScanning()
        Me.tpFoodPricing = New System.Windows.Forms.TabPage()
        Me.CtlFoodPricing = New ctlFoodPricing()
        Me.tpNotes = New System.Windows.Forms.TabPage()
        Me.CtlNotes = New WIC.Windows.Vendor.ctlNotes()
        Me.tpEventLog = New System.Windows.Forms.TabPage()
        Me.CtlEvents = New ctlEvents()
        Me.tpRedemption = New System.Windows.Forms.TabPage()
        Me.CtlRedemption = New ctlRedemption()
        Me.tpDemographics = New System.Windows.Forms.TabPage()
        Me.CtlDemographics = New ctlDemographics()
        Me.tabVendorFolder = New System.Windows.Forms.TabControl()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.tpDocuments.SuspendLayout()
        Me.tpFoodPricing.SuspendLayout()
        Me.tpNotes.SuspendLayout()
        Me.tpEventLog.SuspendLayout()
        Me.tpRedemption.SuspendLayout()
        Me.tpDemographics.SuspendLayout()
        Me.tabVendorFolder.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 23)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(196, 74)
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(312, 48)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl1.TabIndex = 0
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Demographics"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2})
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(196, 74)
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(703, 537)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'tpDocuments
        '
        Me.tpDocuments.Controls.Add(Me.ctlDocumentScanning)
        Me.tpDocuments.Location = New System.Drawing.Point(4, 22)
        Me.tpDocuments.Name = "tpDocuments"
        Me.tpDocuments.Size = New System.Drawing.Size(762, 494)
        Me.tpDocuments.TabIndex = 6
        Me.tpDocuments.Text = "Documents"
        '
        'ctlDocumentScanning
        '
        Me.ctlDocumentScanning.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlDocumentScanning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlDocumentScanning.Mode = WIC.Windows.Common.FormModeTypeEnum.Normal
        Me.ctlDocumentScanning.Location = New System.Drawing.Point(0, 0)
        Me.ctlDocumentScanning.Name = "ctlDocumentScanning"
        Me.ctlDocumentScanning.Occurence = Nothing
        Me.ctlDocumentScanning.OccurenceTypeID = 0
        Me.ctlDocumentScanning.Padding = New System.Windows.Forms.Padding(8)
        Me.ctlDocumentScanning.ParentOccurence = Nothing
        Me.ctlDocumentScanning.SelectedDate = New Date(CType(0, Long))
        Me.ctlDocumentScanning.Size = New System.Drawing.Size(762, 494)
        Me.ctlDocumentScanning.TabIndex = 0
        Me.ctlDocumentScanning.VendorId = Nothing
        '
        'tpFoodPricing
        '
        Me.tpFoodPricing.Controls.Add(Me.CtlFoodPricing)
        Me.tpFoodPricing.Location = New System.Drawing.Point(4, 22)
        Me.tpFoodPricing.Name = "tpFoodPricing"
        Me.tpFoodPricing.Size = New System.Drawing.Size(762, 494)
        Me.tpFoodPricing.TabIndex = 4
        Me.tpFoodPricing.Text = "Food Pricing"
        '
        'CtlFoodPricing
        '
        Me.CtlFoodPricing.Cursor = System.Windows.Forms.Cursors.Default
        Me.CtlFoodPricing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlFoodPricing.Location = New System.Drawing.Point(0, 0)
        Me.CtlFoodPricing.Name = "CtlFoodPricing"
        Me.CtlFoodPricing.Size = New System.Drawing.Size(762, 494)
        Me.CtlFoodPricing.TabIndex = 0
        Me.CtlFoodPricing.VendorInfo = Nothing
        '
        'tpNotes
        '
        Me.tpNotes.Controls.Add(Me.CtlNotes)
        Me.tpNotes.Location = New System.Drawing.Point(4, 22)
        Me.tpNotes.Name = "tpNotes"
        Me.tpNotes.Size = New System.Drawing.Size(762, 494)
        Me.tpNotes.TabIndex = 5
        Me.tpNotes.Text = "Notes"
        '
        'CtlNotes
        '
        Me.CtlNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlNotes.Location = New System.Drawing.Point(0, 0)
        Me.CtlNotes.Name = "CtlNotes"
        Me.CtlNotes.Padding = New System.Windows.Forms.Padding(8)
        Me.CtlNotes.Size = New System.Drawing.Size(762, 494)
        Me.CtlNotes.TabIndex = 0
        Me.CtlNotes.VendorId = Nothing
        Me.CtlNotes.VendorNotes = Nothing
        '
        'tpEventLog
        '
        Me.tpEventLog.Controls.Add(Me.CtlEvents)
        Me.tpEventLog.Location = New System.Drawing.Point(4, 22)
        Me.tpEventLog.Name = "tpEventLog"
        Me.tpEventLog.Size = New System.Drawing.Size(762, 494)
        Me.tpEventLog.TabIndex = 3
        Me.tpEventLog.Text = "Event Log"
        '
        'CtlEvents
        '
        Me.CtlEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEvents.Location = New System.Drawing.Point(0, 0)
        Me.CtlEvents.Name = "CtlEvents"
        Me.CtlEvents.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEvents.Size = New System.Drawing.Size(762, 494)
        Me.CtlEvents.TabIndex = 0
        '
        'tpRedemption
        '
        Me.tpRedemption.Controls.Add(Me.CtlRedemption)
        Me.tpRedemption.Location = New System.Drawing.Point(4, 22)
        Me.tpRedemption.Name = "tpRedemption"
        Me.tpRedemption.Size = New System.Drawing.Size(762, 494)
        Me.tpRedemption.TabIndex = 2
        Me.tpRedemption.Text = "Redemption"
        '
        'CtlRedemption
        '
        Me.CtlRedemption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlRedemption.Location = New System.Drawing.Point(0, 0)
        Me.CtlRedemption.Name = "CtlRedemption"
        Me.CtlRedemption.Size = New System.Drawing.Size(762, 494)
        Me.CtlRedemption.TabIndex = 0
        Me.CtlRedemption.VendorId = Nothing
        '
        'tpDemographics
        '
        Me.tpDemographics.Controls.Add(Me.CtlDemographics)
        Me.tpDemographics.Location = New System.Drawing.Point(4, 22)
        Me.tpDemographics.Name = "tpDemographics"
        Me.tpDemographics.Size = New System.Drawing.Size(762, 494)
        Me.tpDemographics.TabIndex = 0
        Me.tpDemographics.Text = "Demographics"
        '
        'CtlDemographics
        '
        Me.CtlDemographics.Cursor = System.Windows.Forms.Cursors.Default
        Me.CtlDemographics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlDemographics.Location = New System.Drawing.Point(0, 0)
        Me.CtlDemographics.Name = "CtlDemographics"
        Me.CtlDemographics.SelectedTabPage = 0
        Me.CtlDemographics.Size = New System.Drawing.Size(762, 494)
        Me.CtlDemographics.TabIndex = 0
        Me.CtlDemographics.VendorInfo = Nothing
        '
        'tabVendorFolder
        '
        Me.tabVendorFolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabVendorFolder.Controls.Add(Me.tpDemographics)
        Me.tabVendorFolder.Controls.Add(Me.tpRedemption)
        Me.tabVendorFolder.Controls.Add(Me.tpEventLog)
        Me.tabVendorFolder.Controls.Add(Me.tpNotes)
        Me.tabVendorFolder.Controls.Add(Me.tpFoodPricing)
        Me.tabVendorFolder.Controls.Add(Me.tpDocuments)
        Me.tabVendorFolder.ItemSize = New System.Drawing.Size(80, 18)
        Me.tabVendorFolder.Location = New System.Drawing.Point(8, 8)
        Me.tabVendorFolder.Name = "tabVendorFolder"
        Me.tabVendorFolder.SelectedIndex = 0
        Me.tabVendorFolder.Size = New System.Drawing.Size(770, 520)
        Me.tabVendorFolder.TabIndex = 0
        '
        'frmVendorFolder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(786, 568)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabVendorFolder)
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(792, 596)
        Me.Name = "frmVendorFolder"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmVendorFolder"
        Me.TopMost = True
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.tpDocuments.ResumeLayout(False)
        Me.tpFoodPricing.ResumeLayout(False)
        Me.tpNotes.ResumeLayout(False)
        Me.tpEventLog.ResumeLayout(False)
        Me.tpRedemption.ResumeLayout(False)
        Me.tpDemographics.ResumeLayout(False)
        Me.tabVendorFolder.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
