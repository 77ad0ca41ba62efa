<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddressManager
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents grpSharedAddress As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblEntityName As System.Windows.Forms.Label
    Friend WithEvents lblEntityNameVal As System.Windows.Forms.Label
    Friend WithEvents dgSharedAddress As Infragistics.Win.UltraWinGrid.UltraGrid
    Public WithEvents CtlAddressManager1 As WIC.Windows.Common.ctlAddressManager
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Change")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Type")
        Appearance27 = New Infragistics.Win.Appearance()
        Appearance8 = New Infragistics.Win.Appearance()
        Appearance9 = New Infragistics.Win.Appearance()
        Appearance10 = New Infragistics.Win.Appearance()
        Appearance11 = New Infragistics.Win.Appearance()
        Appearance12 = New Infragistics.Win.Appearance()
        Appearance13 = New Infragistics.Win.Appearance()
        Appearance14 = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpSharedAddress = New System.Windows.Forms.GroupBox()
        Me.dgSharedAddress = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.lblEntityName = New System.Windows.Forms.Label()
        Me.lblEntityNameVal = New System.Windows.Forms.Label()
        Me.CtlAddressManager1 = New WIC.Windows.Common.ctlAddressManager()
        Me.grpSharedAddress.SuspendLayout()
        CType(Me.dgSharedAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpSharedAddress
        '
        Me.grpSharedAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSharedAddress.BackColor = System.Drawing.Color.Transparent
        Me.grpSharedAddress.Controls.Add(Me.dgSharedAddress)
        Me.grpSharedAddress.Location = New System.Drawing.Point(12, 346)
        Me.grpSharedAddress.Name = "grpSharedAddress"
        Me.grpSharedAddress.Size = New System.Drawing.Size(526, 159)
        Me.grpSharedAddress.TabIndex = 16
        Me.grpSharedAddress.TabStop = False
        Me.grpSharedAddress.Text = "Address Shared With"
        '
        'dgSharedAddress
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Appearance2.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.dgSharedAddress.DisplayLayout.Appearance = Appearance2
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.Caption = ""
        UltraGridColumn4.Header.CheckBoxVisibility = Infragistics.Win.UltraWinGrid.HeaderCheckBoxVisibility.Always
        UltraGridColumn4.Header.VisiblePosition = 0
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 1
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn4, UltraGridColumn5})
        Me.dgSharedAddress.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.dgSharedAddress.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dgSharedAddress.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.dgSharedAddress.DisplayLayout.GroupByBox.Appearance = Appearance27
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgSharedAddress.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance8
        Me.dgSharedAddress.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.dgSharedAddress.DisplayLayout.GroupByBox.Hidden = True
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.dgSharedAddress.DisplayLayout.GroupByBox.PromptAppearance = Appearance9
        Me.dgSharedAddress.DisplayLayout.MaxColScrollRegions = 1
        Me.dgSharedAddress.DisplayLayout.MaxRowScrollRegions = 1
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgSharedAddress.DisplayLayout.Override.ActiveCellAppearance = Appearance10
        Appearance11.BackColor = System.Drawing.SystemColors.Highlight
        Appearance11.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgSharedAddress.DisplayLayout.Override.ActiveRowAppearance = Appearance11
        Me.dgSharedAddress.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.dgSharedAddress.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Me.dgSharedAddress.DisplayLayout.Override.CardAreaAppearance = Appearance12
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.dgSharedAddress.DisplayLayout.Override.CellAppearance = Appearance13
        Me.dgSharedAddress.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.dgSharedAddress.DisplayLayout.Override.CellPadding = 0
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance14.BorderColor = System.Drawing.SystemColors.Window
        Me.dgSharedAddress.DisplayLayout.Override.GroupByRowAppearance = Appearance14
        Appearance3.TextHAlignAsString = "Left"
        Me.dgSharedAddress.DisplayLayout.Override.HeaderAppearance = Appearance3
        Me.dgSharedAddress.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.dgSharedAddress.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.dgSharedAddress.DisplayLayout.Override.RowAppearance = Appearance4
        Me.dgSharedAddress.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.dgSharedAddress.DisplayLayout.Override.TemplateAddRowAppearance = Appearance5
        Me.dgSharedAddress.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.dgSharedAddress.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.dgSharedAddress.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.dgSharedAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSharedAddress.Location = New System.Drawing.Point(7, 20)
        Me.dgSharedAddress.Name = "dgSharedAddress"
        Me.dgSharedAddress.Size = New System.Drawing.Size(512, 130)
        Me.dgSharedAddress.TabIndex = 21
        Me.dgSharedAddress.Text = "UltraGrid1"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(460, 512)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(367, 512)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 17
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'lblEntityName
        '
        Me.lblEntityName.BackColor = System.Drawing.Color.Transparent
        Me.lblEntityName.Location = New System.Drawing.Point(3, 3)
        Me.lblEntityName.Name = "lblEntityName"
        Me.lblEntityName.Size = New System.Drawing.Size(155, 23)
        Me.lblEntityName.TabIndex = 19
        Me.lblEntityName.Text = "Corporate Parent Name"
        Me.lblEntityName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblEntityNameVal
        '
        Me.lblEntityNameVal.BackColor = System.Drawing.Color.Transparent
        Me.lblEntityNameVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblEntityNameVal.Location = New System.Drawing.Point(166, 13)
        Me.lblEntityNameVal.Name = "lblEntityNameVal"
        Me.lblEntityNameVal.Size = New System.Drawing.Size(370, 13)
        Me.lblEntityNameVal.TabIndex = 20
        Me.lblEntityNameVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEntityNameVal.UseMnemonic = False
        '
        'CtlAddressManager1
        '
        Me.CtlAddressManager1.AutoSize = True
        Me.CtlAddressManager1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAddressManager1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CtlAddressManager1.DisplayType = WIC.Windows.Common.ctlAddressManager.DisplayTypes.General
        Me.CtlAddressManager1.Loaded = False
        Me.CtlAddressManager1.Location = New System.Drawing.Point(78, 33)
        Me.CtlAddressManager1.Name = "CtlAddressManager1"
        Me.CtlAddressManager1.NewCheckedValue = False
        Me.CtlAddressManager1.OldCheckedValue = False
        Me.CtlAddressManager1.Padding = New System.Windows.Forms.Padding(5)
        Me.CtlAddressManager1.PhysAddress = Nothing
        Me.CtlAddressManager1.SavesToDatabase = True
        Me.CtlAddressManager1.Size = New System.Drawing.Size(428, 278)
        Me.CtlAddressManager1.TabIndex = 21
        '
        'frmAddressManager
        '
        Me.AcceptButton = Me.btnOk
        Me.ClientSize = New System.Drawing.Size(544, 542)
        Me.Controls.Add(Me.CtlAddressManager1)
        Me.Controls.Add(Me.lblEntityName)
        Me.Controls.Add(Me.lblEntityNameVal)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpSharedAddress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddressManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Address"
        Me.grpSharedAddress.ResumeLayout(False)
        CType(Me.dgSharedAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
