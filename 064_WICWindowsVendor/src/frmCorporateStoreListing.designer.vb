<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorporateStoreListing
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblCorporateParents As System.Windows.Forms.Label
    Friend WithEvents cboCorporateParents As System.Windows.Forms.ComboBox
    Friend WithEvents grpStoresOwnedByTheCorporateParents As System.Windows.Forms.GroupBox
    Friend WithEvents grpRedemptionHistory As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeRedemptionHistory As System.Windows.Forms.CheckBox
    Friend WithEvents lblFiscalYear As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstStoresOwnedByTheCorporateParents As System.Windows.Forms.ListBox
    Friend WithEvents umeYear As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents CtlReportDestination As WIC.Windows.Common.ctlReportDestination
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCorporateParents = New System.Windows.Forms.Label
        Me.cboCorporateParents = New System.Windows.Forms.ComboBox
        Me.grpStoresOwnedByTheCorporateParents = New System.Windows.Forms.GroupBox
        Me.lstStoresOwnedByTheCorporateParents = New System.Windows.Forms.ListBox
        Me.grpRedemptionHistory = New System.Windows.Forms.GroupBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.lblFiscalYear = New System.Windows.Forms.Label
        Me.chkIncludeRedemptionHistory = New System.Windows.Forms.CheckBox
        Me.umeYear = New WIC.Windows.Common.UltraMaskedEditControl
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtlReportDestination = New WIC.Windows.Common.ctlReportDestination
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpStoresOwnedByTheCorporateParents.SuspendLayout()
        Me.grpRedemptionHistory.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCorporateParents
        '
        Me.lblCorporateParents.Location = New System.Drawing.Point(0, 12)
        Me.lblCorporateParents.Name = "lblCorporateParents"
        Me.lblCorporateParents.TabIndex = 0
        Me.lblCorporateParents.Text = "Corporate Parents"
        Me.lblCorporateParents.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCorporateParents
        '
        Me.cboCorporateParents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCorporateParents.Location = New System.Drawing.Point(104, 12)
        Me.cboCorporateParents.Name = "cboCorporateParents"
        Me.cboCorporateParents.Size = New System.Drawing.Size(320, 21)
        Me.cboCorporateParents.TabIndex = 1
        Me.cboCorporateParents.Tag = "Parent"
        '
        'grpStoresOwnedByTheCorporateParents
        '
        Me.grpStoresOwnedByTheCorporateParents.Controls.Add(Me.lstStoresOwnedByTheCorporateParents)
        Me.grpStoresOwnedByTheCorporateParents.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpStoresOwnedByTheCorporateParents.Location = New System.Drawing.Point(8, 48)
        Me.grpStoresOwnedByTheCorporateParents.Name = "grpStoresOwnedByTheCorporateParents"
        Me.grpStoresOwnedByTheCorporateParents.Size = New System.Drawing.Size(432, 144)
        Me.grpStoresOwnedByTheCorporateParents.TabIndex = 2
        Me.grpStoresOwnedByTheCorporateParents.TabStop = False
        Me.grpStoresOwnedByTheCorporateParents.Text = "Stores Owned by the Corporate Parents"
        '
        'lstStoresOwnedByTheCorporateParents
        '
        Me.lstStoresOwnedByTheCorporateParents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstStoresOwnedByTheCorporateParents.Location = New System.Drawing.Point(3, 16)
        Me.lstStoresOwnedByTheCorporateParents.Name = "lstStoresOwnedByTheCorporateParents"
        Me.lstStoresOwnedByTheCorporateParents.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstStoresOwnedByTheCorporateParents.Size = New System.Drawing.Size(426, 121)
        Me.lstStoresOwnedByTheCorporateParents.TabIndex = 0
        Me.lstStoresOwnedByTheCorporateParents.Tag = "Stores"
        '
        'grpRedemptionHistory
        '
        Me.grpRedemptionHistory.Controls.Add(Me.nudYear)
        Me.grpRedemptionHistory.Controls.Add(Me.lblFiscalYear)
        Me.grpRedemptionHistory.Controls.Add(Me.chkIncludeRedemptionHistory)
        Me.grpRedemptionHistory.Controls.Add(Me.umeYear)
        Me.grpRedemptionHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRedemptionHistory.Location = New System.Drawing.Point(8, 204)
        Me.grpRedemptionHistory.Name = "grpRedemptionHistory"
        Me.grpRedemptionHistory.Size = New System.Drawing.Size(432, 52)
        Me.grpRedemptionHistory.TabIndex = 3
        Me.grpRedemptionHistory.TabStop = False
        Me.grpRedemptionHistory.Text = "Redemption History"
        '
        'nudYear
        '
        Me.nudYear.Location = New System.Drawing.Point(368, 24)
        Me.nudYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(20, 20)
        Me.nudYear.TabIndex = 3
        Me.nudYear.Value = New Decimal(New Integer() {1900, 0, 0, 0})
        '
        'lblFiscalYear
        '
        Me.lblFiscalYear.Location = New System.Drawing.Point(264, 20)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(64, 23)
        Me.lblFiscalYear.TabIndex = 1
        Me.lblFiscalYear.Text = "Fiscal Year"
        Me.lblFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIncludeRedemptionHistory
        '
        Me.chkIncludeRedemptionHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIncludeRedemptionHistory.Location = New System.Drawing.Point(52, 20)
        Me.chkIncludeRedemptionHistory.Name = "chkIncludeRedemptionHistory"
        Me.chkIncludeRedemptionHistory.Size = New System.Drawing.Size(164, 24)
        Me.chkIncludeRedemptionHistory.TabIndex = 0
        Me.chkIncludeRedemptionHistory.Text = "Include Redemption History"
        '
        'umeYear
        '
        Me.umeYear.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
        Me.umeYear.InputMask = "9999"
        Me.umeYear.Location = New System.Drawing.Point(332, 24)
        Me.umeYear.Name = "umeYear"
        Me.umeYear.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeYear.Size = New System.Drawing.Size(56, 20)
        Me.umeYear.TabIndex = 2
        Me.umeYear.Tag = "Year"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(356, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(276, 336)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'CtlReportDestination
        '
        Me.CtlReportDestination.DockPadding.All = 8
        Me.CtlReportDestination.Location = New System.Drawing.Point(0, 260)
        Me.CtlReportDestination.Name = "CtlReportDestination"
        Me.CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Preview
        Me.CtlReportDestination.Size = New System.Drawing.Size(448, 72)
        Me.CtlReportDestination.TabIndex = 4
        '
        'frmCorporateStoreListing
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(450, 368)
        Me.Controls.Add(Me.CtlReportDestination)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpRedemptionHistory)
        Me.Controls.Add(Me.grpStoresOwnedByTheCorporateParents)
        Me.Controls.Add(Me.cboCorporateParents)
        Me.Controls.Add(Me.lblCorporateParents)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Generate_Corporate_Store_Listing_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCorporateStoreListing"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Corporate Store Listing"
        Me.grpStoresOwnedByTheCorporateParents.ResumeLayout(False)
        Me.grpRedemptionHistory.ResumeLayout(False)
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
