''' <summary>
''' Shows ZIP-code-to-county/city mappings in a read-only grid and lets a staff member with
''' ReadWrite permission on county and city jurisdiction add, edit or delete them. On load,
''' Initialize fetches the county and local municipality lists from the system service, builds the
''' grid's table style, then calls DisplayData. DisplayData fetches every mapping, fills in county
''' and city names from those lists, formats each ZIP and binds the ZIP-sorted collection. Each add,
''' edit or delete changes the shared mCountyCityByZipItems collection and then rebinds the grid to
''' it. Because grid row numbers are used directly as indexes into that collection, its order must
''' match what the grid shows.
''' </summary>
Public Class frmCountyCityByZip
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Variables "
    Private mSelectedCountyCityByZip As WIC.Utilities.CountyCityByZip
    ''' <summary>
    ''' The grid is bound straight to this collection, so the grid's current row number is used as
    ''' an index into it.
    ''' </summary>
    Private mCountyCityByZipItems As New WIC.Utilities.CountyCityByZipItems
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Replaced in Initialize with the lists from GetCountyInfo; DisplayData uses them to turn
    ''' codes into names, and the edit handler uses them to turn names back into codes.
    ''' </summary>
    Private mCounties As New WIC.Utilities.Counties
    Private mCities As New WIC.Utilities.LocalMunicipalities
#End Region

#Region " Constant "
    Private Const FormTitle As String = "County/City by ZIP Code "
    ''' <summary>
    ''' The table style applies only when this matches the name of the bound list, which is the
    ''' collection type bound in DisplayData.
    ''' </summary>
    Private Const TableName As String = "CountyCityByZipItems"

    ' County column style constants
    Private Const CountyColumnHeading As String = "County"
    Private Const CountyMappingName As String = "CountyName"
    Private Const CountyColumnWidth As Integer = 200
    ' City column style constants
    Private Const CityColumnHeading As String = "City"
    Private Const CityMappingName As String = "CityName"
    Private Const CityColumnWidth As Integer = 200
    ' State column style constants
    Private Const StateColumnHeading As String = "State"
    Private Const StateMappingName As String = "StateCode"
    Private Const StateColumnWidth As Integer = 100
    ' Zip column style constants
    Private Const ZipColumnHeading As String = "ZIP"
    ''' <summary>
    ''' Also used as the sort key whenever the collection is re-sorted.
    ''' </summary>
    Private Const ZipMappingName As String = "ZipCode"
    Private Const ZipColumnWidth As Integer = 110
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Loads all mappings from the service into mCountyCityByZipItems, resolves display names, then
    ''' binds them to the grid; any failure is rethrown so the Load handler reports it.
    ''' </summary>
    Private Sub DisplayData()

        Dim lTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim lItemsXML As String
        Dim lFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim lLocalCache As New WIC.LocalCache.LocalReferenceData
        Dim lCountyCityByZip As WIC.Utilities.CountyCityByZip

        Dim lRetCounties As New WIC.Utilities.Counties
        Dim lRetCities As New WIC.Utilities.LocalMunicipalities

        Try

            ' The service returns XML, and the Translator fills the member collection from it.
            lItemsXML = WIC.ServiceAgents.ServiceInstance.SystemServices.GetAllCountyCityByZip()
            lTranslator.fromXML(lItemsXML, mCountyCityByZipItems)


            For Each lCountyCityByZip In mCountyCityByZipItems
                'to prevent the deleted county to load
                lFilters = New DRALENIA.BPDS.DataAccess.Filters
                ' Looks up the item's county by code in the list loaded in Initialize; a code not
                ' in that list yields no match.
                lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", _
                    DRALENIA.BPDS.DataAccess.OperatorType.Equals, lCountyCityByZip.CountyCode), _
                    DRALENIA.BPDS.DataAccess.ComparerType.AND_Operator)

                lRetCounties = CType(mCounties.Search(lFilters), WIC.Utilities.Counties)
                ' When the county is not found, neither CountyName nor CityName is set, because
                ' the city lookup runs only inside this branch.
                If lRetCounties.Count > 0 Then
                    lCountyCityByZip.CountyName = lRetCounties(0).Name

                    'to prevent the deleted city to load
                    lFilters = New DRALENIA.BPDS.DataAccess.Filters
                    ' The item's City property holds the municipality id, which is matched against
                    ' LocalMunicipalityId.
                    lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocalMunicipalityId", _
                        DRALENIA.BPDS.DataAccess.OperatorType.Equals, lCountyCityByZip.City), _
                        DRALENIA.BPDS.DataAccess.ComparerType.AND_Operator)

                    lRetCities = CType(mCities.Search(lFilters), WIC.Utilities.LocalMunicipalities)
                    If lRetCities.Count > 0 Then
                        lCountyCityByZip.CityName = lRetCities(0).Name
                    End If
                End If

                ' ZIPs are reformatted for display after the name lookups, so the sort below runs
                ' on the formatted values.
                lCountyCityByZip.ZipCode = WIC.Common.Utilities.FormatZip(lCountyCityByZip.ZipCode.ToString)
            Next

            'This preserves the filterList when the 
            'datasource is set on datagrid and 
            'existing ciritique datagrid 
            dgCountyCityByZipItems.BindingContext = New BindingContext

            'sort the collection before showing
            mCountyCityByZipItems.Sort(ZipMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            dgCountyCityByZipItems.DataSource = mCountyCityByZipItems

            dgCountyCityByZipItems.Refresh()
            'select the 1st row of the grid
            dgCountyCityByZipItems.Select(0)

        Catch lEx As Exception
            Throw lEx
        Finally
            lTranslator = Nothing
        End Try


    End Sub
    ''' <summary>
    ''' The order matters: the county and city lists must be loaded before DisplayData searches
    ''' them, and the table style must be added before the grid is bound so the columns apply.
    ''' </summary>
    Private Sub Initialize()
        Text = FormTitle

        Dim lCountyInfoXML As String
        Dim lCountyInfo As New WIC.Utilities.CountyInfo
        Dim lTranslator As New DRALENIA.BPDS.DataAccess.Translator

        lCountyInfoXML = WIC.ServiceAgents.ServiceInstance.SystemServices.GetCountyInfo()

        lTranslator.fromXML(lCountyInfoXML, lCountyInfo)

        ' These replace the empty collections created with the fields.
        mCounties = lCountyInfo.Counties
        mCities = lCountyInfo.LocalMunicipalities

        Me.Icon = mResourceManager.GetIcon(4127D)

        SetDataGridTableStyle()
        DisplayData()
    End Sub
    ''' <summary>
    ''' Defines the grid columns in the order they are added: ZIP, State, County, City. Each column
    ''' is mapped to a property of the item.
    ''' </summary>
    Private Sub SetDataGridTableStyle()
        Dim lTableStyle As New DataGridTableStyle

        lTableStyle.MappingName = TableName
        lTableStyle.RowHeadersVisible = True
        lTableStyle.ReadOnly = True
        ' This later assignment wins, so row headers end up hidden.
        lTableStyle.RowHeadersVisible = False


        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, _
            ZipMappingName, ZipColumnHeading, ZipColumnWidth)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, _
            StateMappingName, StateColumnHeading, StateColumnWidth)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, _
            CountyMappingName, CountyColumnHeading, CountyColumnWidth)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(lTableStyle, _
            CityMappingName, CityColumnHeading, CityColumnWidth)

        lTableStyle.AllowSorting = True
        lTableStyle.ReadOnly = True
        dgCountyCityByZipItems.TableStyles.Add(lTableStyle)
        ' Stops the DataGrid from showing navigation links to related child lists.
        dgCountyCityByZipItems.AllowNavigation = False


    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' The help file path is built relative to the parent of the application base folder. Any error
    ''' from Initialize is shown through HandleException with the form title, and the cursor is
    ''' restored in every case.
    ''' </summary>
    Private Sub frmManageHealthFacilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Initialize()
        Catch lEx As Exception
            HandleException(lEx, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' After the permission check, this handler opens the update dialog in AddMode. On OK it adds
    ''' the returned item, re-sorts, rebinds and selects the first row. The dialog is disposed
    ''' whether or not it returned OK.
    ''' </summary>
    Private Sub btnAddCountyCityByZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCountyCityByZip.Click
        Cursor = Cursors.WaitCursor

        Dim mfrmUpdateCountyCityByZip As frmUpdateCountyCityByZip

        Try

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.MaintainCountyAndCityJurisdiction) Then
                mfrmUpdateCountyCityByZip = New frmUpdateCountyCityByZip
                mfrmUpdateCountyCityByZip.FormMode = WIC.Windows.Common.FormModeTypeEnum.AddMode
                If mfrmUpdateCountyCityByZip.ShowDialog = Windows.Forms.DialogResult.OK Then
                    mCountyCityByZipItems.Add(mfrmUpdateCountyCityByZip.SelectedCountyCityByZip)

                    ' Unbinding before the sort and rebinding afterwards makes the grid re-read
                    ' the collection in its new order.
                    dgCountyCityByZipItems.DataSource = Nothing

                    'sort the collection before showing
                    mCountyCityByZipItems.Sort(ZipMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                    dgCountyCityByZipItems.DataSource = mCountyCityByZipItems
                    dgCountyCityByZipItems.Refresh()

                    'select the 1st row of the grid
                    dgCountyCityByZipItems.Select(0)
                End If
                mfrmUpdateCountyCityByZip.Dispose()
            Else
                MsgBox(WIC.Common.ResourceManager.GetString(5109D, "add", "County/City by ZIP Code"), MsgBoxStyle.Exclamation, Text)
            End If

        Catch lEx As Exception
            HandleException(lEx, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The grid items hold names, while the dialog works with codes. This handler resolves the
    ''' county code and municipality id from the displayed names and writes them onto the selected
    ''' item. It then passes that same object to the dialog in UpdateMode.
    ''' </summary>
    Private Sub btnEditCountyCityByZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditCountyCityByZip.Click

        Cursor = Cursors.WaitCursor

        Dim mfrmUpdateCountyCityByZip As frmUpdateCountyCityByZip
        Dim lFilters As DRALENIA.BPDS.DataAccess.Filters

        Dim lCountyCityByZipCounty As String
        Dim lCountyCityByZipCity As String

        Dim lCountyCityByZipClass As WIC.Utilities.CountyCityByZip

        Dim lIndex As Integer

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.MaintainCountyAndCityJurisdiction) Then
                ' With no visible rows there is no current item, so nothing happens.
                If (dgCountyCityByZipItems.VisibleRowCount > 0) Then

                    Dim lLocalCache As New WIC.LocalCache.LocalReferenceData

                    'new variables for lRetCounties and lRetCities
                    Dim lRetCounties As New WIC.Utilities.Counties
                    Dim lRetCities As New WIC.Utilities.LocalMunicipalities

                    lCountyCityByZipClass = mCountyCityByZipItems(dgCountyCityByZipItems.CurrentCell.RowNumber)

                    lCountyCityByZipCity = lCountyCityByZipClass.CityName
                    ' Names are saved so they can be put back if the dialog is cancelled, since
                    ' the dialog edits the same object.
                    lCountyCityByZipCounty = lCountyCityByZipClass.CountyName


                    'build filter based on county
                    lFilters = New DRALENIA.BPDS.DataAccess.Filters
                    lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Name", _
                    DRALENIA.BPDS.DataAccess.OperatorType.Equals, lCountyCityByZipCounty), _
                    DRALENIA.BPDS.DataAccess.ComparerType.AND_Operator)
                    lRetCounties = CType(mCounties.Search(lFilters), WIC.Utilities.Counties)
                    ' Assumes at least one county has this name; the first match supplies the
                    ' code.
                    lCountyCityByZipClass.CountyCode = lRetCounties(0).CountyCode

                    'build filter based on city
                    lFilters = New DRALENIA.BPDS.DataAccess.Filters
                    lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Name", DRALENIA.BPDS.DataAccess.OperatorType.Equals, lCountyCityByZipClass.CityName), _
                    DRALENIA.BPDS.DataAccess.ComparerType.AND_Operator)
                    lRetCities = CType(mCities.Search(lFilters), WIC.Utilities.LocalMunicipalities)
                    lCountyCityByZipClass.City = lRetCities(0).LocalMunicipalityId

                    ' Saved before the dialog so that the position can be selected again after
                    ' rebinding.
                    lIndex = dgCountyCityByZipItems.CurrentCell.RowNumber

                    mfrmUpdateCountyCityByZip = New frmUpdateCountyCityByZip
                    mfrmUpdateCountyCityByZip.FormMode = WIC.Windows.Common.FormModeTypeEnum.UpdateMode
                    mfrmUpdateCountyCityByZip.SelectedCountyCityByZip = lCountyCityByZipClass

                    If mfrmUpdateCountyCityByZip.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' Indexed assignment through ArrayList replaces the element at the current
                        ' row with the object the dialog returns.
                        CType(mCountyCityByZipItems, ArrayList)(dgCountyCityByZipItems.CurrentCell.RowNumber) = mfrmUpdateCountyCityByZip.SelectedCountyCityByZip

                        mfrmUpdateCountyCityByZip.Dispose()
                        dgCountyCityByZipItems.DataSource = Nothing

                        'sort the collection before showing
                        mCountyCityByZipItems.Sort(ZipMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                        dgCountyCityByZipItems.DataSource = mCountyCityByZipItems
                        dgCountyCityByZipItems.Refresh()

                        ' Selects the row position the edit started from; after re-sorting, this
                        ' may hold a different item if the ZIP changed.
                        dgCountyCityByZipItems.Select(lIndex)
                    Else
                        'Reset the values if there are any changes before on this selected row
                        'in memory/grid before the edit is cancelled
                        lCountyCityByZipClass.CityName = lCountyCityByZipCity
                        lCountyCityByZipClass.CountyName = lCountyCityByZipCounty
                        mfrmUpdateCountyCityByZip.Dispose()
                    End If
                End If
            Else
                MsgBox(WIC.Common.ResourceManager.GetString(5109D, "edit", "County/City by ZIP Code"), MsgBoxStyle.Exclamation, Text)
            End If

        Catch lEx As Exception
            HandleException(lEx, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' After the permission check and a Yes/No confirmation, this handler serializes the current
    ''' row's item to XML and asks the service to delete it. It then removes the item locally and
    ''' rebinds the grid.
    ''' </summary>
    Private Sub btnDeleteCountyCityByZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCountyCityByZip.Click
        Cursor = Cursors.WaitCursor

        Dim lSelectedObjectXML As String
        Dim lTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.MaintainCountyAndCityJurisdiction) Then

                If dgCountyCityByZipItems.VisibleRowCount > 0 Then
                    lTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    lSelectedObjectXML = String.Empty


                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox(mResourceManager.GetString(10379D), MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text) = MsgBoxResult.Yes Then
                        lTranslator.toXML(mCountyCityByZipItems(dgCountyCityByZipItems.CurrentCell.RowNumber), lSelectedObjectXML)

                        lSelectedObjectXML = WIC.ServiceAgents.ServiceInstance.SystemServices.DeleteCountyCityByZip(lSelectedObjectXML)

                        ' Removal happens only after the service call returns; if that call
                        ' throws, the catch reports the error and the item stays in the list.
                        mCountyCityByZipItems.RemoveAt(dgCountyCityByZipItems.CurrentCell.RowNumber)

                        dgCountyCityByZipItems.DataSource = Nothing

                        ' A fresh BindingContext drops the old currency position, which could
                        ' point past the end of the shortened list.
                        dgCountyCityByZipItems.BindingContext = New BindingContext
                        dgCountyCityByZipItems.DataSource = mCountyCityByZipItems

                        dgCountyCityByZipItems.Select(0)
                    End If
                End If
            Else
                MsgBox(WIC.Common.ResourceManager.GetString(5109D, "delete", "County/City by ZIP Code"), MsgBoxStyle.Exclamation, Text)
            End If

        Catch lEx As Exception
            HandleException(lEx, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reuses the edit handler, so double-clicking gets the same permission check and empty-grid
    ''' guard.
    ''' </summary>
    Private Sub dgCountyCityByZipItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCountyCityByZipItems.DoubleClick
        btnEditCountyCityByZip_Click(sender, e)
    End Sub

#End Region

End Class
