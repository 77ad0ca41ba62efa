' Shows one food instrument type for editing, and the user can change only its low variance flag.
' On load the form asks the vendor service for the type by the id the caller set and fills it
' through the translator. Initialize then shows the type's code and WIC category, plus a grid of
' the food items the caller supplied, with descriptions looked up in the local reference cache. OK
' sends the updated type back to the service and reads the reply into the same object.
Imports System.ComponentModel
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.Mapping
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Common.HelpIntegration
Imports DRALENIA.BPDS.DataAccess


Public Class frmFoodInstrumentEdit

    ''' <summary>
    ''' A Nothing icon leaves the form's designer icon in place.
    ''' </summary>
    Public Sub New(ByVal icon As Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If Not icon Is Nothing Then
            Me.Icon = icon
        End If
    End Sub

#Region "CONST"

    Const Title As String = "Food Instrument Type Edit"
    Const TableMappingName As String = "FoodInstrumentTypeFoodItems"
    Const QuantityMappingColumn As String = "Quantity"
    Const QuantityHeaderText As String = "Quantity"
    Const DescriptionMappingColumn As String = "Description"
    Const DescriptionHeaderText As String = "Item Description"

#End Region

#Region "Member Variables"

    Private mFoodInstrumentType As New FoodInstrumentType
    Private mFoodInstrumentTypeFoodItems As New FoodInstrumentTypeFoodItems
    Private mFoodInstrumentTypeWicStatuses As New FoodInstrumentTypeWicStatuses
    Private mLocalReferenceData As New LocalReferenceData
    ''' <summary>
    ''' Must be set through FoodInstrumentTypeId before the form loads, since Load passes it to the
    ''' service to fetch the type.
    ''' </summary>
    Private mFoodInstrumentTypeId As String
    Private mTranslator As New Translator

#End Region

#Region "Methods"

#Region "Properties"

	Public Property FoodInstrumentTypeId() As String
		Get
			Return mFoodInstrumentTypeId
		End Get
		Set(ByVal Value As String)
			mFoodInstrumentTypeId = Value
		End Set
	End Property

	''' <summary>
	''' The caller supplies these items; Initialize writes each item's Description and the grid
	''' binds to this same collection.
	''' </summary>
	Public Property FoodInstrumentTypeFoodItems() As FoodInstrumentTypeFoodItems
		Get
			Return mFoodInstrumentTypeFoodItems
		End Get
		Set(ByVal Value As FoodInstrumentTypeFoodItems)
			mFoodInstrumentTypeFoodItems = Value
		End Set
	End Property

#End Region

    Private Sub Initialize()

        Dim fooditems As New FooddistributionItems

        mFoodInstrumentType.FoodInstrumentTypeCode = mFoodInstrumentType.FoodInstrumentTypeCode
        mFoodInstrumentType.Lowvar = mFoodInstrumentType.Lowvar

        Me.lblFoodInstrumentTypeValue.Text = mFoodInstrumentType.FoodInstrumentTypeCode
        Me.chkLowVariance.Checked = mFoodInstrumentType.Lowvar

        Call LoadWicStatuses()

        ' Loads every food distribution item from the local cache, with no filter, so that each
        ' food item's description can be matched below.
        Call Me.mLocalReferenceData.GetData(LocalReferenceData.TableEnum.FoodDistributionItems, FoodDistributionItemMapping.GetMappings, fooditems, Nothing, False)

        'Need to set the description before we display the grid from fooditems
        Dim foodInstrumentItem As FoodInstrumentTypeFoodItem
        For Each foodInstrumentItem In mFoodInstrumentTypeFoodItems
            Dim fooddistributionItemFilters As New Filters

            fooddistributionItemFilters.Add(New Filter("DistributionItemId", OperatorType.Equals, foodInstrumentItem.DistributionItemId), ComparerType.And_)

            ' Takes the first cached distribution item whose DistributionItemId matches, so a
            ' matching item is expected for every food item in the list.
            foodInstrumentItem.Description = DirectCast(fooditems.Search(fooddistributionItemFilters)(0), FoodDistributionItem).Description
        Next

        Call DisplayGrid()

    End Sub

    Private Sub LoadWicStatuses()

        Dim wicStatusesInDB As WicStatuses = New WicStatuses
        Dim listofstatuses As New FoodInstrumentTypeWicStatuses
        Dim wicStatusSearchFilters As New Filters

        wicStatusSearchFilters.Add(New Filter("FoodinstrumentType", OperatorType.Equals, Me.mFoodInstrumentType.FoodInstrumentTypeCode), ComparerType.And_)

        mLocalReferenceData.GetData(LocalReferenceData.TableEnum.FoodInstrumentTypeWicStatuses, FoodInstrumentTypeWicStatusMapping.GetMappings, listofstatuses, wicStatusSearchFilters, False)
        mLocalReferenceData.GetData(LocalReferenceData.TableEnum.WicStatuses, WicStatusMapping.GetMappings, wicStatusesInDB, Nothing, False)

        ' Stays "???" when none of the type's statuses matches a known WIC status. Exit For leaves
        ' only the inner loop, so the last matching status wins: with statuses A then B both
        ' known, the label ends on B's description.
        Me.lblWICCategoryValue.Text = "???"
        For i As Integer = 0 To listofstatuses.Count - 1
            For j As Integer = 0 To wicStatusesInDB.Count - 1
                If listofstatuses.Item(i).WicStatusCode = wicStatusesInDB.Item(j).WicStatusCode Then
                    Me.lblWICCategoryValue.Text = wicStatusesInDB.Item(j).Description
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub DisplayGrid()

        ' variables 
        Const quantityColumnWidth As Integer = 50
        Const descriptionColumnWidth As Integer = 600

        ' Create the table style
        Dim myTableStyle As New DataGridTableStyle
        myTableStyle.RowHeadersVisible = False
        ' The mapping name matches the bound collection's type name, which is how the DataGrid
        ' picks this style for a list data source.
        myTableStyle.MappingName = TableMappingName

        ' add columns
        Call GuiUtils.AddColumnToTableStyle(myTableStyle, QuantityMappingColumn, QuantityHeaderText, quantityColumnWidth, "", HorizontalAlignment.Left, False)
        Call GuiUtils.AddColumnToTableStyle(myTableStyle, DescriptionMappingColumn, DescriptionHeaderText, descriptionColumnWidth, "", HorizontalAlignment.Left, False)
        dgFoodInstrumentTypeItems.TableStyles.Add(myTableStyle)

        ' Set to attach the defined style.
        Me.dgFoodInstrumentTypeItems.AllowSorting = True
        Me.dgFoodInstrumentTypeItems.AllowNavigation = False
        ' Binding after the style is added makes the grid show only the Quantity and Description
        ' columns, at 50 and 600 pixels wide.
        Me.dgFoodInstrumentTypeItems.DataSource = mFoodInstrumentTypeFoodItems

        myTableStyle = Nothing

    End Sub

#End Region


#Region "Form and Control Events"

    Private Sub frmFoodInstrumentEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'F1 Help implementation
        Me.HelpProvider1.HelpNamespace = (AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Vendor, HelpIntegration.MainExecutableModeEnum.WindowsHelp))
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "12600")

		' The type must be loaded before Initialize runs, because Initialize reads its code and
		' Lowvar.
		Dim XMLString As String = WIC.ServiceAgents.ServiceInstance.VendorServices().GetFoodInstrumentTypes(mFoodInstrumentTypeId)

		'populate the food instrument type object with data from the service.
		Me.mTranslator.fromXML(XMLString, mFoodInstrumentType)

        Call Initialize()


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Dim XMLString As String = String.Empty

        Try

            ' Low variance is the only field the form copies back from its controls before saving.
            Me.mFoodInstrumentType.Lowvar = Me.chkLowVariance.Checked

            'change object to XML string
            Me.mTranslator.toXML(Me.mFoodInstrumentType, XMLString)

			XMLString = WIC.ServiceAgents.ServiceInstance.VendorServices().SaveFoodInstrumentType(XMLString)

			' The service's reply is read back into the same object, so it holds the saved state.
			mTranslator.fromXML(XMLString, mFoodInstrumentType)

			' Setting DialogResult closes a modally shown form; on an exception it stays unset and
			' the form remains open.
			Me.DialogResult = DialogResult.OK

        Catch exp As Exception
            Me.HandleException(exp, Me.Text)
        Finally
            XMLString = Nothing
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmFoodInstrumentEdit_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' Drops the helper references once the form closes.
        mTranslator = Nothing
        mLocalReferenceData = Nothing
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is sent to the service on this path.
        Me.Dispose()
    End Sub

End Class
