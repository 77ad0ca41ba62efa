<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCertificationRiskFactors
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents dgSelectedRisk As Windows.Common.DataGrid
    Friend WithEvents dgAvailableRisk As Windows.Common.DataGrid
    Friend WithEvents grpPrevCertsRiskFactors As Windows.Common.GroupBox
    Friend WithEvents grpSelectedFactors As Windows.Common.GroupBox
    Friend WithEvents grpCurrentRiskFactors As Windows.Common.GroupBox
    Friend WithEvents grpAvailableFactors As Windows.Common.GroupBox
    Friend WithEvents btnRiskFactorsDetailsGuide As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents umeAddRiskFactors As Infragistics.Win.Misc.UltraButton
    Friend WithEvents umeRemoveRiskFactors As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CtlRiskFactors As WIC.Windows.Participant.ctlRiskFactors
    Friend WithEvents chkResolveHighRisk As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpPrevCertsRiskFactors = New WIC.Windows.Common.GroupBox(Me.components)
        Me.grpSelectedFactors = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgSelectedRisk = New WIC.Windows.Common.DataGrid
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRiskFactorsDetailsGuide = New System.Windows.Forms.Button
        Me.chkHighRisk = New System.Windows.Forms.CheckBox
        Me.grpCurrentRiskFactors = New WIC.Windows.Common.GroupBox(Me.components)
        Me.chkResolveHighRisk = New System.Windows.Forms.CheckBox
        Me.umeRemoveRiskFactors = New Infragistics.Win.Misc.UltraButton
        Me.umeAddRiskFactors = New Infragistics.Win.Misc.UltraButton
        Me.btnSearch = New System.Windows.Forms.Button
        Me.grpAvailableFactors = New WIC.Windows.Common.GroupBox(Me.components)
        Me.dgAvailableRisk = New WIC.Windows.Common.DataGrid
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpSelectedFactors.SuspendLayout()
        CType(Me.dgSelectedRisk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCurrentRiskFactors.SuspendLayout()
        Me.grpAvailableFactors.SuspendLayout()
        CType(Me.dgAvailableRisk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpPrevCertsRiskFactors
        '
        Me.grpPrevCertsRiskFactors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPrevCertsRiskFactors.Location = New System.Drawing.Point(8, 8)
        Me.grpPrevCertsRiskFactors.Name = "grpPrevCertsRiskFactors"
        Me.grpPrevCertsRiskFactors.Size = New System.Drawing.Size(296, 456)
        Me.grpPrevCertsRiskFactors.TabIndex = 0
        Me.grpPrevCertsRiskFactors.TabStop = False
        '
        'grpSelectedFactors
        '
        Me.grpSelectedFactors.Controls.Add(Me.dgSelectedRisk)
        Me.grpSelectedFactors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSelectedFactors.Location = New System.Drawing.Point(8, 240)
        Me.grpSelectedFactors.Name = "grpSelectedFactors"
        Me.grpSelectedFactors.Size = New System.Drawing.Size(408, 176)
        Me.grpSelectedFactors.TabIndex = 3
        Me.grpSelectedFactors.TabStop = False
        Me.grpSelectedFactors.Text = "Selected"
        '
        'dgSelectedRisk
        '
        Me.dgSelectedRisk.AllowNavigation = False
        Me.dgSelectedRisk.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgSelectedRisk.CaptionVisible = False
        Me.dgSelectedRisk.DataMember = ""
        Me.dgSelectedRisk.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgSelectedRisk.Location = New System.Drawing.Point(8, 16)
        Me.dgSelectedRisk.Mode = WIC.Windows.Common.SelectionMode.Standard
        Me.dgSelectedRisk.Name = "dgSelectedRisk"
        Me.dgSelectedRisk.Size = New System.Drawing.Size(392, 152)
        Me.dgSelectedRisk.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(576, 496)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(664, 496)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnRiskFactorsDetailsGuide
        '
        Me.btnRiskFactorsDetailsGuide.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.HelpProvider1.SetHelpKeyword(Me.btnRiskFactorsDetailsGuide, "")
        Me.HelpProvider1.SetHelpNavigator(Me.btnRiskFactorsDetailsGuide, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnRiskFactorsDetailsGuide.Location = New System.Drawing.Point(392, 496)
        Me.btnRiskFactorsDetailsGuide.Name = "btnRiskFactorsDetailsGuide"
        Me.HelpProvider1.SetShowHelp(Me.btnRiskFactorsDetailsGuide, True)
        Me.btnRiskFactorsDetailsGuide.Size = New System.Drawing.Size(168, 24)
        Me.btnRiskFactorsDetailsGuide.TabIndex = 2
        Me.btnRiskFactorsDetailsGuide.Text = "Risk Factors Details &Guide"
        '
        'chkHighRisk
        '
        Me.chkHighRisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHighRisk.Location = New System.Drawing.Point(8, 432)
        Me.chkHighRisk.Name = "chkHighRisk"
        Me.chkHighRisk.Size = New System.Drawing.Size(138, 16)
        Me.chkHighRisk.TabIndex = 4
        Me.chkHighRisk.Text = "CPA-assigned High Risk"
        '
        'grpCurrentRiskFactors
        '
        Me.grpCurrentRiskFactors.Controls.Add(Me.chkResolveHighRisk)
        Me.grpCurrentRiskFactors.Controls.Add(Me.umeRemoveRiskFactors)
        Me.grpCurrentRiskFactors.Controls.Add(Me.umeAddRiskFactors)
        Me.grpCurrentRiskFactors.Controls.Add(Me.btnSearch)
        Me.grpCurrentRiskFactors.Controls.Add(Me.grpAvailableFactors)
        Me.grpCurrentRiskFactors.Controls.Add(Me.grpSelectedFactors)
        Me.grpCurrentRiskFactors.Controls.Add(Me.chkHighRisk)
        Me.grpCurrentRiskFactors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCurrentRiskFactors.Location = New System.Drawing.Point(320, 8)
        Me.grpCurrentRiskFactors.Name = "grpCurrentRiskFactors"
        Me.grpCurrentRiskFactors.Size = New System.Drawing.Size(424, 456)
        Me.grpCurrentRiskFactors.TabIndex = 1
        Me.grpCurrentRiskFactors.TabStop = False
        Me.grpCurrentRiskFactors.Text = "Currently Identified Risk Factors"
        '
        'chkResolveHighRisk
        '
        Me.chkResolveHighRisk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkResolveHighRisk.Location = New System.Drawing.Point(160, 432)
        Me.chkResolveHighRisk.Name = "chkResolveHighRisk"
        Me.chkResolveHighRisk.Size = New System.Drawing.Size(256, 16)
        Me.chkResolveHighRisk.TabIndex = 8
        Me.chkResolveHighRisk.Text = "Resolve System-assigned High Risk Designations"
        '
        'umeRemoveRiskFactors
        '
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeRemoveRiskFactors.Appearance = Appearance1
        Me.umeRemoveRiskFactors.Location = New System.Drawing.Point(336, 208)
        Me.umeRemoveRiskFactors.Name = "umeRemoveRiskFactors"
        Me.umeRemoveRiskFactors.Size = New System.Drawing.Size(75, 24)
        Me.umeRemoveRiskFactors.TabIndex = 7
        '
        'umeAddRiskFactors
        '
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.umeAddRiskFactors.Appearance = Appearance2
        Me.umeAddRiskFactors.Location = New System.Drawing.Point(240, 208)
        Me.umeAddRiskFactors.Name = "umeAddRiskFactors"
        Me.umeAddRiskFactors.Size = New System.Drawing.Size(75, 24)
        Me.umeAddRiskFactors.TabIndex = 6
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(144, 208)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 24)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "&Search"
        '
        'grpAvailableFactors
        '
        Me.grpAvailableFactors.Controls.Add(Me.dgAvailableRisk)
        Me.grpAvailableFactors.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAvailableFactors.Location = New System.Drawing.Point(8, 16)
        Me.grpAvailableFactors.Name = "grpAvailableFactors"
        Me.grpAvailableFactors.Size = New System.Drawing.Size(408, 176)
        Me.grpAvailableFactors.TabIndex = 0
        Me.grpAvailableFactors.TabStop = False
        Me.grpAvailableFactors.Text = "Available"
        '
        'dgAvailableRisk
        '
        Me.dgAvailableRisk.AllowNavigation = False
        Me.dgAvailableRisk.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgAvailableRisk.CaptionVisible = False
        Me.dgAvailableRisk.DataMember = ""
        Me.dgAvailableRisk.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgAvailableRisk.Location = New System.Drawing.Point(8, 16)
        Me.dgAvailableRisk.Mode = WIC.Windows.Common.SelectionMode.Multiple
        Me.dgAvailableRisk.Name = "dgAvailableRisk"
        Me.dgAvailableRisk.Size = New System.Drawing.Size(392, 152)
        Me.dgAvailableRisk.TabIndex = 0
        '
        'frmCertificationRiskFactors
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(752, 525)
        Me.Controls.Add(Me.grpCurrentRiskFactors)
        Me.Controls.Add(Me.btnRiskFactorsDetailsGuide)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpPrevCertsRiskFactors)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCertificationRiskFactors"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpSelectedFactors.ResumeLayout(False)
        CType(Me.dgSelectedRisk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCurrentRiskFactors.ResumeLayout(False)
        Me.grpAvailableFactors.ResumeLayout(False)
        CType(Me.dgAvailableRisk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
