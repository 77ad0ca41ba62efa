' Shows a vendor's food pricing on two tabs: a price survey grid that can be switched between
' dated price lists, and a food basket grid whose vendor and peer group average prices are summed
' into labels. Initialize loads staff names and the vendor's price lists from the vendor service
' and stores them on VendorInfo. It then binds the price-list dates to the combo box and selects
' the first date, whose change handler fetches that date's survey, binds it and rebuilds the grid
' columns. Switching tabs rebuilds the food basket table style, rebinds the basket items and
' recomputes the totals and percentage. Clicking a survey column header sorts the shared survey
' collection, reversing the direction on repeated clicks of the same column.
Imports System.Data
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports WIC.Vendor
Imports WIC.Lookup
Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Windows
Imports Infragistics.Win.UltraWinTabControl
Imports DRALENIA.BPDS.DataAccess
Imports Microsoft.VisualBasic
Imports WIC.Windows.Common

Imports System.Text
Imports System.Web
Public Class ctlFoodPricing
    Inherits WIC.Windows.Vendor.ctlTabBase
    ''' <summary>
    ''' Vendor whose pricing is shown. It must be set before Initialize, which reads
    ''' VendorInfo.Vendor.VendorId and writes the loaded price lists back onto it.
    ''' </summary>
    Private mVendorInfo As VendorInfo
    ''' <summary>
    ''' Survey items currently bound to dgPriceSurvey. Header-click sorting works on this
    ''' collection, so each time a new date is loaded it is replaced together with the grid's
    ''' DataSource.
    ''' </summary>
    Private mVendorPriceListItems As New VendorFoodPriceListItems
    ''' <summary>
    ''' Food basket items. The instance is used both as the object GetFoodItems is called on and as
    ''' the place its result is stored, so it is never left Nothing by the shown code.
    ''' </summary>
    Private VendorFoodPriceListItems As New VendorFoodPriceListItems
    Private RowIndex As Integer
    ''' <summary>
    ''' Index of the last selected tab, updated by TabChange.
    ''' </summary>
    Private mSelectedTabPage As Integer
    Private FoodBasketDataGridTableStyle As DataGridTableStyle
    Private mStaffMembers As New StaffMembers

    ''' <summary>
    ''' Result of GetPriceListDates. Its first table supplies both the text and the value of
    ''' cboPriceList, read from the PriceListDate column.
    ''' </summary>
    Private mPriceListDates As New DataSet
    ''' <summary>
    ''' Column index and direction of the last header sort. dgPriceSurvey_CellClick compares against
    ''' them to decide whether a click reverses the order.
    ''' </summary>
    Private mLastSortColumn As Integer = 0
    Private mLastSortDirection As SortDirection = SortDirection.ASC
    ''' <summary>
    ''' The mapping names below must equal the property names on the bound item objects, because
    ''' both grids locate each column's value through these names.
    ''' </summary>
    Private Const TableMappingName As String = "VendorFoodPriceListItems"
    Private Const DistributionItemIdMappingColumn As String = "DistributionItemId"
    Private Const DescriptionMappingColumn As String = "Description"
    Private Const VendorQtyPriceMappingColumn As String = "VendorQtyPrice"
    Private Const VendorPriceMappingColumn As String = "VendorPrice"
    Private Const AverageQtyPriceMappingColumn As String = "AverageQtyPrice"
    Private Const AveragePriceMappingColumn As String = "AveragePrice"
    Private Const PercentMappingColumn As String = "AveragePercent"
    Private Const OverMaxPriceMappingColumn As String = "MaxPrice"
    Private Const OverMaxPercentMappingColumn As String = "MaxPercent"
    Private Const QuantityMappingColumn As String = "FoodBasketQuantity"
    Private Const IncludedInAverageMappingColumn As String = "IsIncludedInAverage"
    Private Const IncludedInAverageHeaderText As String = "Included in Average"
    Private Const DistributionItemIdHeaderText As String = "ID"
    Private Const DescriptionHeaderText As String = "Description"
    Private Const VendorPriceHeaderText As String = "Vendor Price"
    Private Const AveragePriceHeaderText As String = "Peer Group Average Price"
    ''' <summary>
    ''' The header texts contain a typographic apostrophe rather than a plain one.
    ''' </summary>
    Private Const PercentHeaderText As String = "Vendor’s Deviation from Average"
    Private Const OverMaxPriceHeaderText As String = " Peer Group Max Price"
    Private Const OverMaxPercentHeaderText As String = "Vendor’s Deviation from Max"
    Private Const QuantityHeaderText As String = "Quantity"

    Private Const DistributionItemIdColumnWidth As Integer = 50
    Private Const DescriptionColumnWidth As Integer = 330
    Private Const VendorPriceColumnWidth As Integer = 88
    Private Const AveragePriceColumnWidth As Integer = 150
    Private Const PercentColumnWidth As Integer = 70
    Private Const OverMaxPriceColumnWidth As Integer = 70
    Private Const OverMaxPercentColumnWidth As Integer = 70
    Private Const QuantityColumnWidth As Integer = 50

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property VendorInfo() As VendorInfo
        Get
            Return mVendorInfo
        End Get
        Set(ByVal Value As VendorInfo)
            mVendorInfo = Value
        End Set
    End Property

    Public ReadOnly Property SelectedTabText() As String
        Get
            Return utcFoodPriceSurvey.SelectedTab.Text
        End Get
    End Property

    ''' <summary>
    ''' Entry point for the hosting code. All loading happens in OnSetControlValues.
    ''' </summary>
    Public Sub Initialize()
        OnSetControlValues()
    End Sub
    Private Sub OnSetControlValues()
        Dim xmlTranslator As New Translator
        Dim tPriceListItems As VendorPriceListItems
        Dim xml As String
        Dim staff As StaffMember
        Try
            ' Staff members are loaded first so the staff id stored on the newest price list can
            ' be swapped for a display name below.
            LoadStaffMembers()
            tPriceListItems = New VendorPriceListItems()
            xml = WIC.LocalCache.ServiceInstance.VendorServices().GetVendorPriceLists(VendorInfo.Vendor.VendorId)
            xmlTranslator.fromXML(xml, tPriceListItems)
            VendorInfo.VendorPriceListItems = tPriceListItems
            ' With no price lists, mVendorPriceListItems keeps its previous collection, and the
            ' rest of the setup (labels and date combo box) is skipped.
            If tPriceListItems.Count > 0 Then
                mVendorPriceListItems = tPriceListItems(0).VendorSurveyPriceListItems
            End If
            If Not VendorInfo.VendorPriceListItems Is Nothing And VendorInfo.VendorPriceListItems.Count > 0 Then
                lblLastUpdatedValue.Text = VendorInfo.VendorPriceListItems(0).LastUpdatedDate.ToString("MM/dd/yyyy")
                ' Overwrites StaffMember on the first price list with the matching staff name.
                ' This changes the object held by VendorInfo, not just the label. If no staff
                ' member matches, the raw value is shown.
                For Each staff In mStaffMembers
                    If VendorInfo.VendorPriceListItems(0).StaffMember = staff.UserProfileId Then
                        VendorInfo.VendorPriceListItems(0).StaffMember = staff.Name
                        Exit For
                    End If
                Next
                lblStaffMemberValue.Text = VendorInfo.VendorPriceListItems(0).StaffMember

                ' Runs the first list's survey items through GetFoodItems with False; the food
                ' basket tab runs the same items through it with True.
                VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems = Me.VendorFoodPriceListItems.GetFoodItems(False, VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems)
                ' Binding a DataSource normally moves the selection and raises
                ' SelectedIndexChanged. Detaching first stops that binding from triggering a
                ' service call.
                RemoveHandler cboPriceList.SelectedIndexChanged, AddressOf cboPriceList_SelectedIndexChanged
                Try
                    mPriceListDates = WIC.LocalCache.ServiceInstance.VendorServices().GetPriceListDates(mVendorInfo.Vendor.VendorId)
                    If Not mPriceListDates Is Nothing Then
                        cboPriceList.DataSource = mPriceListDates.Tables(0)
                        cboPriceList.DisplayMember = "PriceListDate"
                        cboPriceList.ValueMember = "PriceListDate"
                        ' Resetting to -1 after binding makes the later assignment of 0 an actual
                        ' index change, so the change event is certain to fire even if binding had
                        ' already selected the first row.
                        cboPriceList.SelectedIndex = -1
                    End If
                Finally
                    ' Reattached before index 0 is selected below, so that selection loads the survey
                    ' for the first date through cboPriceList_SelectedIndexChanged. Finally reattaches it
                    ' even when the service call throws.
                    AddHandler cboPriceList.SelectedIndexChanged, AddressOf cboPriceList_SelectedIndexChanged
                End Try

                If Not mPriceListDates Is Nothing Then
                    cboPriceList.SelectedIndex = 0
                End If

            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            xmlTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds the eight survey grid columns by hand, in display order: ID, Description, Included in
    ''' Average, Vendor Price, Peer Group Average Price, deviation from average, Peer Group Max
    ''' Price and deviation from max. Called after each DataSource assignment in
    ''' cboPriceList_SelectedIndexChanged, so the hand-built columns replace whatever binding
    ''' produced.
    ''' </summary>
    Private Sub SetColumnStyle()
        ' Turning off auto-generation keeps later rebinds, such as the one after a header sort,
        ' from adding columns for every public property of the items.
        dgPriceSurvey.AutoGenerateColumns = False
        Dim TempColumn As DataGridViewColumn
        For Each TempColumn In dgPriceSurvey.Columns
            Try
                TempColumn.Visible = False
            Catch exp As Exception
            End Try
        Next
        Dim DistributionItemIdColumn As New DataGridViewColumn
        DistributionItemIdColumn.DataPropertyName = DistributionItemIdMappingColumn
        DistributionItemIdColumn.Name = DistributionItemIdMappingColumn
        DistributionItemIdColumn.CellTemplate = New DataGridViewTextBoxCell
        DistributionItemIdColumn.HeaderText = DistributionItemIdHeaderText
        DistributionItemIdColumn.Width = DistributionItemIdColumnWidth
        DistributionItemIdColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DistributionItemIdColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        DistributionItemIdColumn.Visible = True
        ' Programmatic sort mode stops the grid from sorting by itself on a header click. Sorting
        ' is done on the collection in dgPriceSurvey_CellClick.
        DistributionItemIdColumn.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim DescriptionColumn As New DataGridViewColumn
        DescriptionColumn.DataPropertyName = DescriptionMappingColumn
        DescriptionColumn.Name = DescriptionMappingColumn
        DescriptionColumn.CellTemplate = New DataGridViewTextBoxCell
        DescriptionColumn.HeaderText = DescriptionHeaderText
        DescriptionColumn.Width = DescriptionColumnWidth
        DescriptionColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        DescriptionColumn.Visible = True
        DescriptionColumn.SortMode = DataGridViewColumnSortMode.Programmatic

        Dim IncludedInAverageColumn As New DataGridViewColumn
        With IncludedInAverageColumn
            .DataPropertyName = IncludedInAverageMappingColumn
            .Name = IncludedInAverageMappingColumn
            ' A check box cell on a plain DataGridViewColumn renders IsIncludedInAverage as a
            ' check box. It is the only column explicitly marked editable.
            .CellTemplate = New DataGridViewCheckBoxCell
            .HeaderText = IncludedInAverageHeaderText
            .Width = 75
            .DefaultCellStyle.BackColor = Color.Gainsboro
            .Visible = True
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .SortMode = DataGridViewColumnSortMode.Programmatic
        End With

        Dim VendorPriceColumn As New DataGridViewColumn
        VendorPriceColumn.DataPropertyName = VendorPriceMappingColumn
        VendorPriceColumn.Name = VendorPriceMappingColumn
        VendorPriceColumn.CellTemplate = New DataGridViewTextBoxCell
        VendorPriceColumn.HeaderText = VendorPriceHeaderText
        VendorPriceColumn.Width = VendorPriceColumnWidth
        VendorPriceColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Format "C" formats the price as currency in the current culture, for example 3.5 as
        ' $3.50 under en-US.
        VendorPriceColumn.DefaultCellStyle.Format = "C"
        VendorPriceColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        VendorPriceColumn.Visible = True
        VendorPriceColumn.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim AveragePriceColumn As New DataGridViewColumn
        AveragePriceColumn.DataPropertyName = AveragePriceMappingColumn
        AveragePriceColumn.Name = AveragePriceMappingColumn
        AveragePriceColumn.CellTemplate = New DataGridViewTextBoxCell
        AveragePriceColumn.HeaderText = AveragePriceHeaderText
        AveragePriceColumn.Width = AveragePriceColumnWidth
        AveragePriceColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        AveragePriceColumn.DefaultCellStyle.Format = "C"
        AveragePriceColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        AveragePriceColumn.Visible = True
        AveragePriceColumn.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim PercentColumn As New DataGridViewColumn
        PercentColumn.DataPropertyName = PercentMappingColumn
        PercentColumn.Name = PercentMappingColumn
        PercentColumn.CellTemplate = New DataGridViewTextBoxCell
        PercentColumn.HeaderText = PercentHeaderText
        PercentColumn.Width = PercentColumnWidth
        PercentColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        PercentColumn.Visible = True
        PercentColumn.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim OverMaxPriceColumn As New DataGridViewColumn
        OverMaxPriceColumn.DataPropertyName = OverMaxPriceMappingColumn
        OverMaxPriceColumn.Name = OverMaxPriceMappingColumn
        OverMaxPriceColumn.CellTemplate = New DataGridViewTextBoxCell
        OverMaxPriceColumn.HeaderText = OverMaxPriceHeaderText
        OverMaxPriceColumn.Width = OverMaxPriceColumnWidth
        OverMaxPriceColumn.DefaultCellStyle.Format = "C"
        OverMaxPriceColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        OverMaxPriceColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        OverMaxPriceColumn.Visible = True
        OverMaxPriceColumn.SortMode = DataGridViewColumnSortMode.Programmatic
        Dim OverMaxPercentColumn As New DataGridViewColumn
        OverMaxPercentColumn.DataPropertyName = OverMaxPercentMappingColumn
        OverMaxPercentColumn.Name = OverMaxPercentMappingColumn
        OverMaxPercentColumn.CellTemplate = New DataGridViewTextBoxCell
        OverMaxPercentColumn.HeaderText = OverMaxPercentHeaderText
        OverMaxPercentColumn.Width = OverMaxPercentColumnWidth
        OverMaxPercentColumn.DefaultCellStyle.BackColor = Color.Gainsboro
        OverMaxPercentColumn.Visible = True
        OverMaxPercentColumn.SortMode = DataGridViewColumnSortMode.Programmatic

        With dgPriceSurvey.Columns
            ' Clear removes every earlier column, including any generated by binding, so the grid
            ' ends with exactly these eight.
            .Clear()
            .Add(DistributionItemIdColumn)
            .Add(DescriptionColumn)
            .Add(IncludedInAverageColumn)
            .Add(VendorPriceColumn)
            .Add(AveragePriceColumn)
            .Add(PercentColumn)
            .Add(OverMaxPriceColumn)
            .Add(OverMaxPercentColumn)
        End With
    End Sub
    ''' <summary>
    ''' Adds one read-only text column to a DataGrid table style. Format and NullText are applied
    ''' only when non-empty, so the defaults leave the column's own settings in place.
    ''' </summary>
    Private Sub AddColumnToStyle(ByVal ts As DataGridTableStyle, ByVal MappingName As String, ByVal HeaderText As String, ByVal Width As Integer, Optional ByVal format As String = "", Optional ByVal alignment As HorizontalAlignment = HorizontalAlignment.Left, Optional ByVal setbackColor As Boolean = False, Optional ByVal NullText As String = "")
        Dim textCol As New DataGridTextBoxColumn
        textCol.MappingName = MappingName
        textCol.HeaderText = HeaderText
        textCol.Width = Width
        textCol.Alignment = alignment
        textCol.ReadOnly = True
        If format.Length > 0 Then
            textCol.Format = format
        End If
        If NullText.Length > 0 Then
            textCol.NullText = NullText
        End If
        ts.GridColumnStyles.Add(textCol)
    End Sub
    ''' <summary>
    ''' Rebuilds the food basket DataGrid's single table style from scratch. It is called on every
    ''' tab change, so styles never accumulate.
    ''' </summary>
    Private Sub AddColumnsToFoodBasketGrid()
        dgFoodBasket.TableStyles.Clear()
        FoodBasketDataGridTableStyle = New DataGridTableStyle()
        FoodBasketDataGridTableStyle.RowHeadersVisible = False
        FoodBasketDataGridTableStyle.AllowSorting = False
        ' A DataGrid applies a table style only when its MappingName matches the bound list. Here
        ' it equals the class name of the collection bound in
        ' utcFoodPriceSurvey_SelectedTabChanged.
        FoodBasketDataGridTableStyle.MappingName = TableMappingName

        ' Column order fixes the column indexes: 0 ID, 1 Quantity, 2 Description, 3 vendor
        ' quantity price, 4 average quantity price. The total handlers read indexes 3 and 4, so
        ' reordering these calls changes what gets summed.
        GuiUtils.AddColumnToTableStyle(FoodBasketDataGridTableStyle, DistributionItemIdMappingColumn, DistributionItemIdHeaderText, DistributionItemIdColumnWidth, "", HorizontalAlignment.Center, False)
        GuiUtils.AddColumnToTableStyle(FoodBasketDataGridTableStyle, QuantityMappingColumn, QuantityHeaderText, QuantityColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(FoodBasketDataGridTableStyle, DescriptionMappingColumn, DescriptionHeaderText, DescriptionColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(FoodBasketDataGridTableStyle, VendorQtyPriceMappingColumn, VendorPriceHeaderText, VendorPriceColumnWidth, "", HorizontalAlignment.Center, False)
        GuiUtils.AddColumnToTableStyle(FoodBasketDataGridTableStyle, AverageQtyPriceMappingColumn, AveragePriceHeaderText, AveragePriceColumnWidth, "", HorizontalAlignment.Center, False)

        dgFoodBasket.TableStyles.Add(FoodBasketDataGridTableStyle)
        dgFoodBasket.AllowNavigation = False
        ' Only the field is cleared. The grid keeps its own reference to the style added above.
        FoodBasketDataGridTableStyle = Nothing
    End Sub
    ''' <summary>
    ''' Enables the price-list combo box for the price survey tab and disables it for the food
    ''' basket tab. Any error is routed to HandleException.
    ''' </summary>
    Private Sub SelectingTab()
        Try
            If utcFoodPriceSurvey.SelectedTab.Text Is utcPriceSurvey Then
                utcFoodPriceSurvey.SelectedTab = utcPriceSurvey.Tab
                cboPriceList.Enabled = True
            ElseIf utcFoodPriceSurvey.SelectedTab.Text Is utcFoodBasket Then
                cboPriceList.Enabled = False
                utcFoodPriceSurvey.SelectedTab = utcFoodBasket.Tab
            End If
        Catch exp As Exception
            HandleException(exp)
        End Try
    End Sub
    ''' <summary>
    ''' Records the newly selected tab index, then lets SelectingTab adjust the combo box.
    ''' </summary>
    Private Sub TabChange()
        Try
            If utcFoodPriceSurvey.SelectedTab.Index <> mSelectedTabPage Then
                mSelectedTabPage = utcFoodPriceSurvey.SelectedTab.Index
            End If
            SelectingTab()
        Catch exp As Exception
            HandleException(exp)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when the current staff member lacks the requested access to the Food Pricing
    ''' feature, hiding this control and reporting the error; otherwise returns True.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        Dim PermissionMessage As String
        Try
            If Not (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Me.RequestedAccess, WIC.Security.FeatureTypeEnum.FoodPricing)) Then
                PermissionMessage = String.Format(ResourceManager.GetString(SharedResources.ResourceKeys.UserMissingPermission), "view", "Food Pricing")
                ' Raising the business exception is how a missing permission reaches the Catch
                ' below, which hides the control and returns False. Any other exception thrown by
                ' the check is treated the same way.
                RaiseBusinessException(PermissionMessage, Nothing)
            End If
        Catch ex As Exception
            If Me.Visible = True Then
                Me.Visible = False
            End If
            HandleException(ex)
            Return False
        End Try
        Return True
    End Function

    Private Sub LoadStaffMembers()
        Dim xml As String
        Dim xmlTranslator As New Translator
        Try
            ' Both filter arguments are empty strings. The result is translated into
            ' mStaffMembers, and on failure the error is reported and Initialize continues,
            ' leaving staff ids unreplaced.
            xml = WIC.ServiceAgents.ServiceInstance.SystemServices().GetClinicStaffMembers("", "")

            xmlTranslator.fromXML(xml, mStaffMembers)

        Catch ex As Exception
            HandleException(ex)
        Finally
            xmlTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the summary labels from the first survey item of the first price list and points F1
    ''' help at the vendor help file. If VendorInfo or its lists are not yet set, nothing is shown.
    ''' </summary>
    Private Sub ctlFoodPricing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not VendorInfo Is Nothing Then
                If Not VendorInfo.VendorPriceListItems Is Nothing Then
                    If VendorInfo.VendorPriceListItems.Count > 0 Then
                        If VendorInfo.VendorPriceListItems.Count > 0 Then
                            ' Throws if the first price list has no survey items. The Catch
                            ' reports it, and the labels and help stay unset.
                            lblVendorPriceValue.Text = VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems(0).VendorPrice
                            lblPeerGroupAveragePriceValue.Text = VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems(0).AveragePrice
                            lblPercentValue.Text = VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems(0).AveragePercent
                            ' An empty percentage is shown as "0%", the same fallback
                            ' dgFoodBasket_SelectionChanged uses.
                            If lblPercentValue.Text.Trim.Length = 0 Then
                                lblPercentValue.Text = "0%"
                            End If
                            'Help
                            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
                            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                            Me.HelpProvider1.SetHelpKeyword(Me, "12200") 'Help Dist Plan-Food Pricing tab
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds and rebinds the food basket on every tab change, recomputes the totals, then shows
    ''' the date combo box and sets the help topic for the selected tab.
    ''' </summary>
    Private Sub utcFoodPriceSurvey_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcFoodPriceSurvey.SelectedTabChanged
        Try
            ' The handler detaches itself while it runs so that nothing it does re-enters it.
            ' Finally reattaches it and resets the cursor, even after an exception.
            RemoveHandler utcFoodPriceSurvey.SelectedTabChanged, AddressOf utcFoodPriceSurvey_SelectedTabChanged
            AddColumnsToFoodBasketGrid()
            If Not VendorInfo Is Nothing Then
                If Not VendorInfo.VendorPriceListItems Is Nothing Then
                    If VendorInfo.VendorPriceListItems.Count > 0 Then
                        ' The basket is derived from the survey items of the first (newest) price
                        ' list, not from the date chosen in the combo box.
                        Me.VendorFoodPriceListItems = Me.VendorFoodPriceListItems.GetFoodItems(True, VendorInfo.VendorPriceListItems(0).VendorSurveyPriceListItems)
                        If Not Me.VendorFoodPriceListItems Is Nothing And VendorInfo.VendorPriceListItems.Count > 0 Then
                            ' A fresh BindingContext gives the grid its own position manager for
                            ' the new list, independent of the context inherited from the parent
                            ' control.
                            dgFoodBasket.BindingContext = New BindingContext
                            dgFoodBasket.DataSource = Me.VendorFoodPriceListItems
                            dgFoodBasket.Refresh()
                            If dgFoodBasket.VisibleRowCount > 0 Then
                                dgFoodBasket.Select(0)
                            End If
                        End If
                    End If
                End If
            End If
            ' Called directly so the totals and percentage labels reflect the newly bound basket
            ' without waiting for a cell change.
            dgFoodBasket_SelectionChanged(sender, e)

            ' Tabs are identified by their caption text, the same text SelectedTabText returns, so
            ' renaming a tab stops these branches from matching.
            If utcFoodPriceSurvey.SelectedTab.Text = "Price Survey" Then
                lblPriceListDate.Visible = True
                cboPriceList.Visible = True
                'Help
                Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
                Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                Me.HelpProvider1.SetHelpKeyword(Me, "12200") '"Dist Plan-Food Pricing tab"
            ElseIf utcFoodPriceSurvey.SelectedTab.Text = "Food Basket" Then
                lblPriceListDate.Visible = False
                cboPriceList.Visible = False
                'Help
                Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
                Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
                Me.HelpProvider1.SetHelpKeyword(Me, "12800")
            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            AddHandler utcFoodPriceSurvey.SelectedTabChanged, AddressOf utcFoodPriceSurvey_SelectedTabChanged
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sums columns 3 and 4 (vendor and peer group average quantity price) over every bound basket
    ''' row into the two total labels, and remembers the current row.
    ''' </summary>
    Private Sub dgFoodBasket_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFoodBasket.CurrentCellChanged
        If Not dgFoodBasket.DataSource Is Nothing Then

            Dim VendorPriceTotal As Double = 0

            Dim PeerGroupAveragePriceTotal As Double = 0
            Dim I As Integer
            ' Row count comes from the grid's binding manager for the bound list. With an empty
            ' basket N is -1 and both totals stay 0.
            Dim N As Integer = dgFoodBasket.BindingContext(dgFoodBasket.DataSource, dgFoodBasket.DataMember).Count - 1
            For I = 0 To N
                ' CDbl converts each cell value. A value it cannot convert raises an exception,
                ' and this handler has no Catch.
                VendorPriceTotal += CDbl(dgFoodBasket(I, 3)) 'Vendor price
                PeerGroupAveragePriceTotal += CDbl(dgFoodBasket(I, 4)) 'Peer group average price
            Next I
            lblVendorPriceValue.Text = VendorPriceTotal.ToString
            lblPeerGroupAveragePriceValue.Text = PeerGroupAveragePriceTotal.ToString
            RowIndex = dgFoodBasket.CurrentCell.RowNumber
        End If
    End Sub

    ''' <summary>
    ''' Handles the same CurrentCellChanged event as the handler above and also computes the vendor
    ''' total as a percentage of the peer group total.
    ''' </summary>
    Private Sub dgFoodBasket_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFoodBasket.CurrentCellChanged
        If Not dgFoodBasket.DataSource Is Nothing Then
            Dim VendorPriceTotal As Double = 0
            Dim PeerGroupAveragePriceTotal As Double = 0
            Dim OverallPercent As String = String.Empty
            Dim I As Integer
            ' Sums every bound row. With no rows N is -1, the loop is
            ' skipped and both totals stay 0.
            Dim N As Integer = dgFoodBasket.BindingContext(dgFoodBasket.DataSource, dgFoodBasket.DataMember).Count - 1
            Dim NewOverallPercent As Decimal
            For I = 0 To N
                VendorPriceTotal += CDbl(dgFoodBasket(I, 3)) 'Vendor price
                PeerGroupAveragePriceTotal += CDbl(dgFoodBasket(I, 4)) 'Peer group average price
            Next I
            lblVendorPriceValue.Text = CStr(VendorPriceTotal)
            lblPeerGroupAveragePriceValue.Text = CStr(PeerGroupAveragePriceTotal)
            ' The percentage is computed only when both totals are non-zero, which avoids dividing
            ' by zero. For example, a vendor total of 45 and a peer total of 50 give 45 / 50 * 100
            ' = 90, shown as "90%".
            If VendorPriceTotal <> 0 And PeerGroupAveragePriceTotal <> 0 Then
                NewOverallPercent = Math.Round(VendorPriceTotal / PeerGroupAveragePriceTotal * 100, 2)
                OverallPercent = CStr(NewOverallPercent) & "%"
            End If
            lblPercentValue.Text = OverallPercent
            ' When either total is 0, OverallPercent stays empty and the label falls back to "0%".
            If lblPercentValue.Text.Trim.Length = 0 Then
                lblPercentValue.Text = "0%"
            End If
            RowIndex = dgFoodBasket.CurrentCell.RowNumber
        End If
    End Sub

    ''' <summary>
    ''' Lets only the Vendor Price and Included in Average cells enter edit mode; every other survey
    ''' column cancels the edit. The empty branches are the allowed cases.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgPriceSurvey.CellBeginEdit
        Try
            Dim dgvName As String = dgPriceSurvey.Columns(e.ColumnIndex).Name
            If dgvName = VendorPriceMappingColumn Then
            ElseIf dgvName = IncludedInAverageMappingColumn Then
            Else
                e.Cancel = True
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    Private Sub dgPriceSurvey_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPriceSurvey.CellClick
        Try
            ' RowIndex -1 marks a header click. Clicks on an empty survey are ignored.
            If e.RowIndex = -1 AndAlso mVendorPriceListItems.Count > 0 Then
                ' A different column always starts descending. Clicking the same column again
                ' reverses the last direction. With the initial state (column 0, ascending), the
                ' first click on column 0 also gives descending.
                Dim newSortDirection As SortDirection = SortDirection.DESC
                If mLastSortColumn = e.ColumnIndex Then
                    If mLastSortDirection = SortDirection.ASC Then
                        newSortDirection = SortDirection.DESC
                    Else
                        newSortDirection = SortDirection.ASC
                    End If
                End If
                Dim strColumnToSort As String = dgPriceSurvey.Columns(e.ColumnIndex).Name
                ' The two deviation columns are sorted by a different property than the one bound
                ' for display, AveragePercentValue and MaxPercentValue.
                If strColumnToSort.ToUpper() = "AVERAGEPERCENT" Then
                    strColumnToSort = "AveragePercentValue"
                ElseIf strColumnToSort.ToUpper() = "MAXPERCENT" Then
                    strColumnToSort = "MaxPercentValue"
                End If
                mVendorPriceListItems.Sort(strColumnToSort, newSortDirection)
                ' Reassigning the same sorted collection and refreshing redraws the grid in its
                ' new order. The columns persist because auto-generation was turned off in
                ' SetColumnStyle.
                dgPriceSurvey.DataSource = mVendorPriceListItems
                dgPriceSurvey.Refresh()
                mLastSortColumn = e.ColumnIndex
                mLastSortDirection = newSortDirection
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Checks a Vendor Price edit before it is committed. The text, with "$" and "," removed, may
    ''' have at most four digits before the decimal point and at most two after it. On failure the
    ''' edit is cancelled, a message is shown and the cell reverts.
    ''' </summary>
    Private Sub dgPriceSurvey_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgPriceSurvey.CellValidating
        Try
            If dgPriceSurvey.CurrentCell.RowIndex <> -1 Then
                If dgPriceSurvey.Columns(e.ColumnIndex).Name = VendorPriceMappingColumn Then
                    If dgPriceSurvey.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False Then
                        ' Dots are removed before IsNumeric, so a decimal point alone does not
                        ' fail the check. For example, "$1,234.50" is tested as "123450".
                        If Not IsNumeric(dgPriceSurvey.Rows(dgPriceSurvey.CurrentCell.RowIndex).Cells(VendorPriceMappingColumn).EditedFormattedValue.ToString.Replace("$", "").Replace(",", "").ToString.Replace(".", "").Trim()) Then
                            e.Cancel = True
                            MsgBox("Only numeric entries are allowed.", MsgBoxStyle.Information, ParentForm.Text)
                            dgPriceSurvey.RefreshEdit()
                        Else
                            Dim InValue As String = dgPriceSurvey.Rows(dgPriceSurvey.CurrentCell.RowIndex).Cells(VendorPriceMappingColumn).EditedFormattedValue.ToString.Replace("$", "").Replace(",", "")
                            If InValue.IndexOf(".") >= 0 Then
                                Dim NumSplitByDot() As String
                                ' For example, "1234.567" splits into "1234" (length 4, allowed)
                                ' and "567" (length 3, more than 2), so the edit is cancelled.
                                NumSplitByDot = InValue.Split("."c)
                                If NumSplitByDot(0).Length > 4 Then
                                    e.Cancel = True
                                    MsgBox("The vendor price entered is invalid.", MsgBoxStyle.Information, ParentForm.Text)
                                    dgPriceSurvey.RefreshEdit()
                                ElseIf NumSplitByDot(1).Length > 2 Then
                                    e.Cancel = True
                                    MsgBox("The vendor price entered is invalid.", MsgBoxStyle.Information, ParentForm.Text)
                                    dgPriceSurvey.RefreshEdit()
                                End If
                            ElseIf InValue.ToString.Trim.Length > 4 Then
                                e.Cancel = True
                                MsgBox("The vendor price entered is invalid.", MsgBoxStyle.Information, ParentForm.Text)
                                dgPriceSurvey.RefreshEdit()
                            End If
                        End If
                    End If
                ElseIf dgPriceSurvey.Columns(e.ColumnIndex).Name = IncludedInAverageMappingColumn Then
                    If Not dgPriceSurvey.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly Then
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the survey saved for the selected date and makes the survey grid read-only. It is
    ''' attached and detached by hand in OnSetControlValues rather than through Handles.
    ''' </summary>
    Private Sub cboPriceList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim xmlTranslator As Translator

        Try
            If cboPriceList.SelectedIndex >= 0 Then
                'is READONLY == true
                dgPriceSurvey.ReadOnly = True
                Dim tPriceListItems As New VendorPriceListItems
                Dim xml As String = ""
                ' The date is parsed from the combo box's display text, which is the PriceListDate
                ' column.
                xml = WIC.LocalCache.ServiceInstance.VendorServices().GetPreviousVendorPriceLists(VendorInfo.Vendor.VendorId, CType(cboPriceList.Text, Date))
                xmlTranslator = New Translator
                xmlTranslator.fromXML(xml, tPriceListItems)
                If Not tPriceListItems Is Nothing AndAlso tPriceListItems.Count > 0 Then
                    dgPriceSurvey.DataSource = tPriceListItems(0).VendorSurveyPriceListItems
                    mVendorPriceListItems = tPriceListItems(0).VendorSurveyPriceListItems
                    SetColumnStyle()
                Else
                    mVendorPriceListItems = New VendorFoodPriceListItems
                    dgPriceSurvey.DataSource = mVendorPriceListItems
                    SetColumnStyle()
                End If
            End If
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Private Sub utcFoodBasket_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles utcFoodBasket.Layout
    End Sub
End Class
