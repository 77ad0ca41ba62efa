' Loads the distribution items, base food categories and item purchase sizes from the food
' instrument services as XML, along with service sites from the local cache and the EBT category
' and subcategory data, and shows the items in an editable data grid. The Load handler runs
' Initialize before SetDatagridTableStyle, because building the grid needs the service site EBT
' flag and the category lookups. The Add and Edit buttons check for ReadWrite permission, open
' frmUpdateFoodDistributionItem as a dialog, put its result into the in-memory collection and
' rebind the grid. MouseDown records whether a click landed on a column resize border so that
' MouseUp can skip sorting for that click.
Option Strict On
Option Explicit On 

Imports DRALENIA
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Utilities
Imports WIC.Windows.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Common
Imports WIC.Utilities

Public Class frmFoodDistributionItems
  Inherits BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
  End Sub

#End Region

#Region " Member Variables and Constants "

  Private mResourceManager As New ResourceManager
  Private mFoodDistributionItems As New FooddistributionItems
  Private mItemPurchaseSizes As New ItemPurchaseSizes
  Private mBaseFoodCategories As New BaseFoodCategories
  ''' <summary>
  ''' Item left out by RemoveFoodDistribution when it rebuilds the collection; items are compared by
  ''' reference.
  ''' </summary>
  Private mSelectedFoodDistributionItem As FoodDistributionItem
  Private mBrokenRules As New Rules
  ''' <summary>
  ''' Built in Initialize from the same dataset as mSubcats, and used to turn an item's numeric
  ''' category code into display text.
  ''' </summary>
  Private mCats As EbtCategories
  Private mSubcats As EbtSubCategories
  ''' <summary>
  ''' IsStateEbtEnabled controls the grid column widths, whether the category columns appear, and
  ''' the EBT setting passed to the update dialog.
  ''' </summary>
  Private mServiceSites As ServiceSites 'provided to methods that require service site settings.

  ''' <summary>
  ''' Sort state handed to GuiUtils.SortDataGrid on each header click, so it carries over from one
  ''' click to the next.
  ''' </summary>
  Private mSortDirection As BPDS.DataAccess.SortDirection
  Private mSortColumn As String

  Private Const FormTitle As String = "Distribution Items"

  ' Mapping constants
  Private Const MappingTableName As String = "FoodDistributionItems"

  ' FoodDistribtionItems
  Private Const FDIIdColumnHeading As String = "Distribution Item ID"
  ''' <summary>
  ''' Each mapping name binds a grid column to the FoodDistributionItem property of the same name.
  ''' </summary>
  Private Const FDIIdColumnMappingName As String = "DistributionItemId"
  Private Const FDIIdColumnWidth As Integer = 150

  Private Const DescriptionColumnHeading As String = "Description"
  Private Const DescriptionMappingName As String = "Description"
  Private Const DescriptionColumnWidth As Integer = 300

  Private Const IsActiveColumnName As String = "Active"
  Private Const IsActiveMappingName As String = "IsActive"
  Private Const IsActiveColumnWidth As Integer = 100

  Private Const Description1ColumnWidth As Integer = 150

  Private Const BaseFoodCategoryColumnHeading As String = "Base Food Category"
  Private Const BaseFoodCategoryMappingName As String = "BaseFoodCategoryName"
  Private Const BaseFoodCategoryColumnWidth As Integer = 150

  ''' <summary>
  ''' Set by MouseDown and read by MouseUp for the same click.
  ''' </summary>
  Private IsGridResize As Boolean = False
#End Region

#Region "Methods"

  ''' <summary>
  ''' Fills every lookup collection that SetDatagridTableStyle and the dialogs rely on, so it must
  ''' run first.
  ''' </summary>
  Private Sub Initialize()

    Dim xml As String
    Dim xmlBaseCategories As String
    Dim xmlItemPurchaseSizes As String
    Dim xlt As New BPDS.DataAccess.Translator

    xml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodDistributionItems()

    xlt.fromXML(xml, CType(mFoodDistributionItems, BusinessObjectCollection))
    xmlBaseCategories = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllBaseFoodCategories()

    ' Each XML payload is read by its own new Translator, not by reusing the previous one.
    xlt = New BPDS.DataAccess.Translator
    xlt.fromXML(xmlBaseCategories, CType(mBaseFoodCategories, BusinessObjectCollection))

    xmlItemPurchaseSizes = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllItemPurchaseSizes()

    xlt = New BPDS.DataAccess.Translator
    xlt.fromXML(xmlItemPurchaseSizes, CType(mItemPurchaseSizes, BusinessObjectCollection))

    xlt = Nothing

    Dim serviceSiteProv As New WIC.LocalCache.LocalReferenceData
    mServiceSites = New ServiceSites
    ' Fills mServiceSites from the locally cached ServiceSites table, using the service site
    ' column mappings.
    serviceSiteProv.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, mServiceSites, Nothing, False)

    ' The EBT dataset is fetched only while mCats is still unset, and both lookup objects are
    ' built from that one dataset so they stay consistent.
    If mCats Is Nothing Then
      Dim ds As dsFoodInstruments = _
                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEbtCatSubcatDataset( _
                                                                                         False)
      mSubcats = New EbtSubCategories(ds)
      mCats = New EbtCategories(ds)
    End If

  End Sub

  ''' <summary>
  ''' Builds the column layout, fills each item's display-only fields from the lookups, and then
  ''' binds the collection.
  ''' </summary>
  Private Sub SetDatagridTableStyle()

    Dim tableStyle As New DataGridTableStyle
    'select the mapping name so this table style is associated with that table
    tableStyle.MappingName = MappingTableName
    tableStyle.RowHeadersVisible = True
    tableStyle.ReadOnly = False
    tableStyle.RowHeadersVisible = False

    ' When state EBT is off, the two category columns are left out, and 40 pixels are added to
    ' each of the four base columns. For example, ID grows from 60 to 100 and Description from 300
    ' to 340.
    Dim mod700View As Integer = 0
    If Not mServiceSites.IsStateEbtEnabled Then
      mod700View = 40
    End If
    'Load the data grid based on the mapping column id
    GuiUtils.AddColumnToTableStyle(tableStyle, FDIIdColumnMappingName, FDIIdColumnHeading, 60 + mod700View, "", HorizontalAlignment.Left, False)
    GuiUtils.AddColumnToTableStyle(tableStyle, DescriptionMappingName, DescriptionColumnHeading, DescriptionColumnWidth + mod700View, "", HorizontalAlignment.Left, False)
    GuiUtils.AddColumnToTableStyle(tableStyle, BaseFoodCategoryMappingName, BaseFoodCategoryColumnHeading, 70 + mod700View, "", HorizontalAlignment.Left, False)

    GuiUtils.AddCheckboxColumnToTableStyle(tableStyle, IsActiveMappingName, IsActiveColumnName, 50 + mod700View, True)

    If mServiceSites.IsStateEbtEnabled Then

      GuiUtils.AddColumnToTableStyle(tableStyle, "FoodCategoryDisplay", "Category", 90, "", HorizontalAlignment.Left, False)
      GuiUtils.AddColumnToTableStyle(tableStyle, "FoodSubcategoryDisplay", "Subcategory", 140, "", HorizontalAlignment.Left, False)

    End If

    tableStyle.AllowSorting = True
    tableStyle.ReadOnly = False

    ' Insert grid style into Grid style collection. 
    dgFoodDistributionItems.TableStyles.Add(tableStyle)
    dgFoodDistributionItems.AllowNavigation = False

    ' Display names are computed before binding so the grid shows them from the first paint.
    For Each fdi As FoodDistributionItem In CType(mFoodDistributionItems, ArrayList)
      fdi.BaseFoodCategoryName = GetCategoryDescription(fdi.BaseFoodCategoryId)
      fdi.Description = fdi.Description

      ' Items with a blank category code keep empty category and subcategory text. Otherwise CInt
      ' requires the code to be numeric, and any exception here is caught by the Load handler.
      If Not fdi.FoodCategoryCd.Trim = String.Empty Then
        fdi.FoodSubcategoryDisplay = mSubcats.GetSubcatDesc(fdi.FoodCategoryCd, fdi.FoodSubcategoryCd)
        fdi.FoodCategoryDisplay = mCats.GetText(CInt(fdi.FoodCategoryCd))
      End If
    Next

    dgFoodDistributionItems.DataSource = mFoodDistributionItems

  End Sub

  ''' <summary>
  ''' Filters mItemPurchaseSizes on the named column equal to the given id. It returns Nothing, not
  ''' an empty collection, when there is no match, so the dialog properties can receive Nothing.
  ''' </summary>
  Private Function GetFoodItemIDs(ByVal distributionItemId As String, ByVal filter As String) As ItemPurchaseSizes

    Dim selectedItemPurchaseSizes As New ItemPurchaseSizes
    Dim selectedItemPurchaseSize As New ItemPurchaseSize

    Dim filters As New Filters
    filters.Add(New Filter(filter, BPDS.DataAccess.OperatorType.Equals, distributionItemId), ComparerType.And)    

    selectedItemPurchaseSizes = CType(mItemPurchaseSizes.Search(filters), ItemPurchaseSizes)

    If (Not selectedItemPurchaseSizes Is Nothing) AndAlso (selectedItemPurchaseSizes.Count > 0) Then
      Return selectedItemPurchaseSizes
    End If

    Return Nothing

  End Function


  ''' <summary>
  ''' Looks up the base category by id and returns the Description of the first match only, so it
  ''' relies on the search finding at least one.
  ''' </summary>
  Private Function GetCategoryDescription(ByVal baseFoodCategoryId As String) As String

    Dim filters As New Filters
    filters.Add(New Filter("BaseFoodCategoryId", BPDS.DataAccess.OperatorType.Equals, baseFoodCategoryId), ComparerType.And)

    'Search the collection
    Dim selectedbaseFoodCategories As New BaseFoodCategories
    selectedbaseFoodCategories = CType(mBaseFoodCategories.Search(filters), BaseFoodCategories)
    Return selectedbaseFoodCategories.Item(0).Description

  End Function

  ''' <summary>
  ''' Rebuilds the collection without the selected item and then replaces the field with the new
  ''' collection instead of removing the item in place.
  ''' </summary>
  Private Sub RemoveFoodDistribution()

    Dim tempFoodDistributions As New FooddistributionItems
    For Each fdi As FoodDistributionItem In CType(mFoodDistributionItems, ArrayList)
      If fdi IsNot mSelectedFoodDistributionItem Then
        CType(tempFoodDistributions, ArrayList).Add(fdi)
      End If
    Next
    mFoodDistributionItems = Nothing
    mFoodDistributionItems = tempFoodDistributions

  End Sub

#End Region


#Region "Control Methods"

  Private Sub frmFoodDistributionItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Cursor = Cursors.WaitCursor

    '
    ' Setup Help System
    '
    Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                                     HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FoodInstruments, HelpIntegration.MainExecutableModeEnum.Normal)

    ' Sets the help topic ID that HelpProvider1 opens for this form through TopicId navigation.
    Me.HelpProvider1.SetHelpKeyword(Me, "402700")
    Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

    Try

      ' Set the form's Text property.
      Me.Text = FormTitle

      Me.Icon = mResourceManager.GetIcon(4127D)

      ' Initialize runs before SetDatagridTableStyle. Any failure in either one is reported
      ' through HandleException, and the cursor is restored in Finally.
      Me.Initialize()
      Me.SetDatagridTableStyle()
    Catch ex As Exception
      Me.HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub

  Private Sub btnAddFoodDistributionItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFoodDistributionItem.Click

    Me.Cursor = Cursors.WaitCursor

    Try

      ' Without ReadWrite access to distribution item setup, the user sees a warning instead of
      ' the dialog.
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.FoodDistributionItemSetup) Then
        Using frm As New frmUpdateFoodDistributionItem
        ' Display add mode
        frm.FormMode = FormModeTypeEnum.Add
        ' Set the state EBT flag to enable/disable EBT in the update form
        frm.IsEBTEnabled = mServiceSites.IsStateEbtEnabled

        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

          ' Only an OK result changes the collection. The new item is appended at the end.
          mFoodDistributionItems.Add(frm.SelectedFoodDistributionItem)
          frm.Dispose()

          '  Repopulate the datagrid with the update information.
          dgFoodDistributionItems.DataSource = Nothing
          ' Clearing DataSource first makes the grid rebind to the same collection object and pick
          ' up the added row.
          dgFoodDistributionItems.DataSource = mFoodDistributionItems

        End If
        End Using
      Else
        ' Resource message 5109 is filled in with the action word and the item type.
        MsgBox(WIC.Common.ResourceManager.GetString( _
                 5109D, New String() {"add", "Distribution Item"}), _
                 MsgBoxStyle.Exclamation, Me.Text)
      End If
    Catch ex As Exception
      Me.HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try

  End Sub
  Private Sub btnEditFoodDistributionItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditFoodDistributionItem.Click

    Me.Cursor = Cursors.WaitCursor

    Try
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.FoodDistributionItemSetup) Then
        ' With no visible rows there is no current cell to edit, so nothing happens.
        If Me.dgFoodDistributionItems.VisibleRowCount > 0 Then
          ' The grid's current row number is used directly as an index into the collection.
          Dim selectedFoodDistributionItem As FoodDistributionItem = mFoodDistributionItems(Me.dgFoodDistributionItems.CurrentCell.RowNumber)

          Using frm As New frmUpdateFoodDistributionItem
          ' Display edit mode
          frm.FormMode = FormModeTypeEnum.Edit
          ' Set the selected FDI
          frm.SelectedFoodDistributionItem() = CType(selectedFoodDistributionItem, FoodDistributionItem)

          ' Get the selected food item ids from the item purchase sizes and assigned to the selectedFoodItemIDs collection
          frm.SelectedFoodItemIDs = GetFoodItemIDs(CType(selectedFoodDistributionItem.DistributionItemId, String), "DistributionItemID")
          ' The same lookup is done against the linked column, and either result may be Nothing
          ' when there are no matches.
          frm.LinkedFoodItemIDs = GetFoodItemIDs(CType(selectedFoodDistributionItem.DistributionItemId, String), "LINKEDDISTRIBUTIONITEMID")
          ' Set the state EBT flag to enable/disable EBT in the update form
          frm.IsEBTEnabled = mServiceSites.IsStateEbtEnabled

          If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' The edited item replaces the original at the same index, so the row keeps its
            ' position.
            CType(mFoodDistributionItems, ArrayList)(Me.dgFoodDistributionItems.CurrentCell.RowNumber) = frm.SelectedFoodDistributionItem
            ' The row number is captured before rebinding so that row can be selected again
            ' afterwards.
            Dim rowNum = Me.dgFoodDistributionItems.CurrentCell.RowNumber

            '  Repopulate the datagrid with the update information.
            dgFoodDistributionItems.DataSource = Nothing
            dgFoodDistributionItems.DataSource = mFoodDistributionItems
            dgFoodDistributionItems.Select(rowNum)
            frm.Dispose()

          End If
          End Using

        End If
      Else
        MsgBox(WIC.Common.ResourceManager.GetString( _
                 5109D, New String() {"edit", "Distribution Item"}), _
                 MsgBoxStyle.Exclamation, Me.Text)
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Sorts only when the mouse is released on a column header and the matching MouseDown was not a
  ''' resize.
  ''' </summary>
  Private Sub dgFoodDistributionItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgFoodDistributionItems.MouseUp
    'If the last mouse click was to resize the grid row then do not sort the grid.
    If IsGridResize Then Return

    Me.Cursor = Cursors.WaitCursor

    Dim pos As New Point(e.X, e.Y)
    Dim hti As DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(pos)

    Try
      ' The clicked column index is looked up in the first table style's column styles to get the
      ' property name to sort by. For example, clicking column 1 sorts on Description.
      If hti.Type = DataGrid.HitTestType.ColumnHeader Then
        ' Sort by the column clicked.
        GuiUtils.SortDataGrid(Me.dgFoodDistributionItems, _
                              dgFoodDistributionItems.TableStyles(dgFoodDistributionItems.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName, _
                              mSortColumn, _
                              mSortDirection)
      End If

    Catch ex As Exception
      HandleException(ex, Me.Text)

    Finally
      pos = Nothing
      hti = Nothing

      Me.Cursor = Cursors.Default
    End Try

  End Sub


  ''' <summary>
  ''' Flags resize clicks so the MouseUp that follows does not sort the grid.
  ''' </summary>
  Private Sub dgFoodDistributionItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgFoodDistributionItems.MouseDown
    Try
      'Need to determine if this is a resize mouse click, if so then do not 
      'worry about sorting the grid.
      Dim hti As DataGrid.HitTestInfo = dgFoodDistributionItems.HitTest(e.X, e.Y)
      IsGridResize = hti.Type = DataGrid.HitTestType.ColumnResize
    Catch ex As Exception
      ' If the hit test fails, the flag is cleared so that later header clicks can still sort.
      Me.IsGridResize = False
    End Try
  End Sub

#End Region

End Class
