Imports System.Windows.Forms
Imports System
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports WIC.Windows
Imports WIC.Windows.Common

Partial Class ctlFoodPricing
    Inherits WIC.Windows.Vendor.ctlTabBase


    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If not components is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents dgFoodBasket As WIC.Windows.Common.DataGrid
    Friend WithEvents utcPriceSurvey As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utcFoodBasket As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utcFoodPriceSurvey As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dgPriceSurvey As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cboPriceList As System.Windows.Forms.ComboBox
    Friend WithEvents lblStaffMemberValue As System.Windows.Forms.Label
    Friend WithEvents lblLastUpdatedValue As System.Windows.Forms.Label
    Friend WithEvents lblLastUpdated As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStaffMember As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPriceListDate As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVendorPrice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPeerGroupAveragePrice As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVendorPriceValue As System.Windows.Forms.Label
    Friend WithEvents lblPeerGroupAveragePriceValue As System.Windows.Forms.Label
    Friend WithEvents lblPercentValue As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance(182402204)
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utcPriceSurvey = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cboPriceList = New System.Windows.Forms.ComboBox
        Me.lblStaffMemberValue = New System.Windows.Forms.Label
        Me.lblLastUpdatedValue = New System.Windows.Forms.Label
        Me.lblLastUpdated = New Infragistics.Win.Misc.UltraLabel
        Me.lblStaffMember = New Infragistics.Win.Misc.UltraLabel
        Me.lblPriceListDate = New Infragistics.Win.Misc.UltraLabel
        Me.dgPriceSurvey = New WIC.Windows.Common.EditableDataGridView
        Me.utcFoodBasket = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblVendorPrice = New Infragistics.Win.Misc.UltraLabel
        Me.lblPeerGroupAveragePrice = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblVendorPriceValue = New System.Windows.Forms.Label
        Me.lblPeerGroupAveragePriceValue = New System.Windows.Forms.Label
        Me.lblPercentValue = New System.Windows.Forms.Label
        Me.dgFoodBasket = New WIC.Windows.Common.DataGrid
        Me.utcFoodPriceSurvey = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.utcPriceSurvey.SuspendLayout()
        CType(Me.dgPriceSurvey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcFoodBasket.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgFoodBasket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcFoodPriceSurvey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcFoodPriceSurvey.SuspendLayout()
        Me.SuspendLayout()
        '
        'utcPriceSurvey
        '
        Me.utcPriceSurvey.Controls.Add(Me.cboPriceList)
        Me.utcPriceSurvey.Controls.Add(Me.lblStaffMemberValue)
        Me.utcPriceSurvey.Controls.Add(Me.lblLastUpdatedValue)
        Me.utcPriceSurvey.Controls.Add(Me.lblLastUpdated)
        Me.utcPriceSurvey.Controls.Add(Me.lblStaffMember)
        Me.utcPriceSurvey.Controls.Add(Me.lblPriceListDate)
        Me.utcPriceSurvey.Controls.Add(Me.dgPriceSurvey)
        Me.utcPriceSurvey.Location = New System.Drawing.Point(-10000, -10000)
        Me.utcPriceSurvey.Name = "utcPriceSurvey"
        Me.utcPriceSurvey.Size = New System.Drawing.Size(710, 461)
        '
        'cboPriceList
        '
        Me.cboPriceList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriceList.FormattingEnabled = True
        Me.cboPriceList.Location = New System.Drawing.Point(507, 6)
        Me.cboPriceList.Name = "cboPriceList"
        Me.cboPriceList.Size = New System.Drawing.Size(121, 21)
        Me.cboPriceList.TabIndex = 14
        '
        'lblStaffMemberValue
        '
        Me.lblStaffMemberValue.BackColor = System.Drawing.Color.Transparent
        Me.lblStaffMemberValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblStaffMemberValue.Location = New System.Drawing.Point(125, 37)
        Me.lblStaffMemberValue.Name = "lblStaffMemberValue"
        Me.lblStaffMemberValue.Size = New System.Drawing.Size(280, 16)
        Me.lblStaffMemberValue.TabIndex = 13
        Me.lblStaffMemberValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastUpdatedValue
        '
        Me.lblLastUpdatedValue.BackColor = System.Drawing.Color.Transparent
        Me.lblLastUpdatedValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblLastUpdatedValue.Location = New System.Drawing.Point(125, 11)
        Me.lblLastUpdatedValue.Name = "lblLastUpdatedValue"
        Me.lblLastUpdatedValue.Size = New System.Drawing.Size(100, 16)
        Me.lblLastUpdatedValue.TabIndex = 12
        Me.lblLastUpdatedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastUpdated
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Me.lblLastUpdated.Appearance = Appearance4
        Me.lblLastUpdated.AutoSize = True
        Me.lblLastUpdated.Location = New System.Drawing.Point(11, 12)
        Me.lblLastUpdated.Name = "lblLastUpdated"
        Me.lblLastUpdated.Size = New System.Drawing.Size(98, 14)
        Me.lblLastUpdated.TabIndex = 9
        Me.lblLastUpdated.Text = "Last Updated Date"
        '
        'lblStaffMember
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.lblStaffMember.Appearance = Appearance7
        Me.lblStaffMember.Location = New System.Drawing.Point(37, 39)
        Me.lblStaffMember.Name = "lblStaffMember"
        Me.lblStaffMember.Size = New System.Drawing.Size(72, 16)
        Me.lblStaffMember.TabIndex = 11
        Me.lblStaffMember.Text = "Staff Member"
        '
        'lblPriceListDate
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.lblPriceListDate.Appearance = Appearance3
        Me.lblPriceListDate.Location = New System.Drawing.Point(421, 12)
        Me.lblPriceListDate.Name = "lblPriceListDate"
        Me.lblPriceListDate.Size = New System.Drawing.Size(80, 16)
        Me.lblPriceListDate.TabIndex = 10
        Me.lblPriceListDate.Text = "Price List Date"
        '
        'dgPriceSurvey
        '
        Me.dgPriceSurvey.AllowUserToResizeColumns = True
        Me.dgPriceSurvey.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPriceSurvey.EditColor = System.Drawing.SystemColors.Window
        Me.dgPriceSurvey.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystrokeOrF2
        Me.dgPriceSurvey.Location = New System.Drawing.Point(9, 66)
        Me.dgPriceSurvey.Name = "dgPriceSurvey"
        Me.dgPriceSurvey.ReadOnly = True
        Me.dgPriceSurvey.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPriceSurvey.Size = New System.Drawing.Size(688, 382)
        Me.dgPriceSurvey.TabIndex = 6
        '
        'utcFoodBasket
        '
        Me.utcFoodBasket.Controls.Add(Me.GroupBox1)
        Me.utcFoodBasket.Controls.Add(Me.dgFoodBasket)
        Me.utcFoodBasket.Location = New System.Drawing.Point(1, 1)
        Me.utcFoodBasket.Name = "utcFoodBasket"
        Me.utcFoodBasket.Size = New System.Drawing.Size(710, 461)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblVendorPrice)
        Me.GroupBox1.Controls.Add(Me.lblPeerGroupAveragePrice)
        Me.GroupBox1.Controls.Add(Me.UltraLabel1)
        Me.GroupBox1.Controls.Add(Me.lblVendorPriceValue)
        Me.GroupBox1.Controls.Add(Me.lblPeerGroupAveragePriceValue)
        Me.GroupBox1.Controls.Add(Me.lblPercentValue)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 362)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(686, 92)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Food Basket Total"
        '
        'lblVendorPrice
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.lblVendorPrice.Appearance = Appearance8
        Me.lblVendorPrice.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.lblVendorPrice.Location = New System.Drawing.Point(25, 27)
        Me.lblVendorPrice.Name = "lblVendorPrice"
        Me.lblVendorPrice.Size = New System.Drawing.Size(72, 16)
        Me.lblVendorPrice.TabIndex = 11
        Me.lblVendorPrice.Text = VendorPriceHeaderText
        '
        'lblPeerGroupAveragePrice
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.lblPeerGroupAveragePrice.Appearance = Appearance2
        Me.lblPeerGroupAveragePrice.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.lblPeerGroupAveragePrice.Location = New System.Drawing.Point(249, 27)
        Me.lblPeerGroupAveragePrice.Name = "lblPeerGroupAveragePrice"
        Me.lblPeerGroupAveragePrice.Size = New System.Drawing.Size(144, 16)
        Me.lblPeerGroupAveragePrice.TabIndex = 10
        Me.lblPeerGroupAveragePrice.Text = AveragePriceHeaderText
        '
        'UltraLabel1
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Me.UltraLabel1.Location = New System.Drawing.Point(27, 53)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(178, 23)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.Text = PercentHeaderText
        '
        'lblVendorPriceValue
        '
        Me.lblVendorPriceValue.BackColor = System.Drawing.Color.Transparent
        Me.lblVendorPriceValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblVendorPriceValue.Location = New System.Drawing.Point(105, 27)
        Me.lblVendorPriceValue.Name = "lblVendorPriceValue"
        Me.lblVendorPriceValue.Size = New System.Drawing.Size(100, 23)
        Me.lblVendorPriceValue.TabIndex = 14
        '
        'lblPeerGroupAveragePriceValue
        '
        Me.lblPeerGroupAveragePriceValue.BackColor = System.Drawing.Color.Transparent
        Me.lblPeerGroupAveragePriceValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPeerGroupAveragePriceValue.Location = New System.Drawing.Point(393, 27)
        Me.lblPeerGroupAveragePriceValue.Name = "lblPeerGroupAveragePriceValue"
        Me.lblPeerGroupAveragePriceValue.Size = New System.Drawing.Size(100, 23)
        Me.lblPeerGroupAveragePriceValue.TabIndex = 13
        '
        'lblPercentValue
        '
        Me.lblPercentValue.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentValue.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblPercentValue.Location = New System.Drawing.Point(204, 49)
        Me.lblPercentValue.Name = "lblPercentValue"
        Me.lblPercentValue.Size = New System.Drawing.Size(100, 27)
        Me.lblPercentValue.TabIndex = 12
        Me.lblPercentValue.Text = "0%"
        Me.lblPercentValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgFoodBasket
        '
        Me.dgFoodBasket.AllowSorting = False
        Me.dgFoodBasket.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgFoodBasket.CaptionBackColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgFoodBasket.CaptionVisible = False
        Me.dgFoodBasket.DataMember = ""
        Me.dgFoodBasket.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFoodBasket.Location = New System.Drawing.Point(16, 8)
        Me.dgFoodBasket.Mode = WIC.Windows.Common.SelectionMode.RowSelect
        Me.dgFoodBasket.Name = "dgFoodBasket"
        Me.dgFoodBasket.ReadOnly = True
        Me.dgFoodBasket.RowHeadersVisible = False
        Me.dgFoodBasket.Size = New System.Drawing.Size(688, 344)
        Me.dgFoodBasket.TabIndex = 0
        '
        'utcFoodPriceSurvey
        '
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.utcFoodPriceSurvey.Appearances.Add(Appearance9)
        Me.utcFoodPriceSurvey.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcFoodPriceSurvey.Controls.Add(Me.utcPriceSurvey)
        Me.utcFoodPriceSurvey.Controls.Add(Me.utcFoodBasket)
        Me.utcFoodPriceSurvey.Location = New System.Drawing.Point(16, 15)
        Me.utcFoodPriceSurvey.Name = "utcFoodPriceSurvey"
        Me.utcFoodPriceSurvey.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcFoodPriceSurvey.Size = New System.Drawing.Size(736, 465)
        Me.utcFoodPriceSurvey.TabIndex = 0
        Me.utcFoodPriceSurvey.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.RightTop
        Tab1.TabPage = Me.utcPriceSurvey
        Tab1.Text = "Price Survey"
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Right
        Tab2.Appearance = Appearance10
        Tab2.TabPage = Me.utcFoodBasket
        Tab2.Text = "Food Basket"
        Me.utcFoodPriceSurvey.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(710, 461)
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Excel Worksheets|*.xls"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Excel Worksheets|*.xls"
        '
        'ctlFoodPricing
        '
        Me.Controls.Add(Me.utcFoodPriceSurvey)
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Food_Pricing_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "ctlFoodPricing"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(792, 520)
        Me.utcPriceSurvey.ResumeLayout(False)
        Me.utcPriceSurvey.PerformLayout()
        CType(Me.dgPriceSurvey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcFoodBasket.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgFoodBasket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcFoodPriceSurvey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcFoodPriceSurvey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
