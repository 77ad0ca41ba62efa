' Shows food instrument (benefit) disposition rows in a grid, lets the user run a new search, and
' opens a detail form for a chosen row. On load the form sets its help file and icon, prepares the
' food instrument web service proxy, builds grid columns for the current SelectedSearchBy, and
' then binds FIDispositionListItems to the grid. A search replaces both the list and the search
' mode with the search form's results and repeats the clear, build-columns and populate sequence.
' Columns must be built before the list is bound, because the grid applies the table style by
' matching its mapping name to the bound list.
Imports Wic.FoodInstruments
Imports Wic.Common
Imports Wic.Windows.Common
Imports Wic.Security

Public Class frmFoodInstrumentDisposition

    ''' <summary>
    ''' InitializeComponent creates the designer controls, such as the grid, buttons and help
    ''' provider, so it must run before any handler touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Declarations "
    ''' <summary>
    ''' Chooses which set of columns AddColumnsToGrid builds and in what order; a value matching
    ''' none of its three branches gives a table style with no columns.
    ''' </summary>
    Private mSelectedSearchBy As FIDispositionSearchByTypeEnum
    Private mFoodInstrumentService As ServiceAgents.FoodInstrumentServices.FoodInstrumentService

    ''' <summary>
    ''' The list bound to the grid. PopulateFoodInstruments writes status text into its items in
    ''' place, and the view and double-click handlers index into it by grid row.
    ''' </summary>
    Private mFIDispositionListItems As FIDispositionListItems

    ''' <summary>
    ''' Each mapping name must equal a public property name on the list item, because the DataGrid
    ''' column style binds by that name. Header text is what the user sees, and widths are in
    ''' pixels.
    ''' </summary>
    Const CheckNumberMappingColumn As String = "CheckNumber"
    Const CheckNumberHeaderColumn As String = "Benefit No"
    Const CheckNumberColumnWidth As Int32 = 60

    Const CheckStatusMappingColumn As String = "CheckStatusDescription"
    Const CheckStatusHeaderColumn As String = "Benefit Status"
    Const CheckStatusColumnWidth As Int32 = 75

    Const StateWicIdStatusMappingColumn As String = "StateWicId"
    Const StateWicIdHeaderColumn As String = "State WIC ID"
    Const StateWicIdColumnWidth As Int32 = 75

    Const HouseholdIdMappingColumn As String = "HouseholdId"
    Const HouseholdIdHeaderColumn As String = "Household ID"
    Const HouseholdIdColumnWidth As Int32 = 75

    Const FirstNameMappingColumn As String = "FirstName"
    Const FirstNameHeaderColumn As String = "First Name"
    Const FirstNameColumnWidth As Int32 = 75

    Const LastNameMappingColumn As String = "LastName"
    Const LastNameHeaderColumn As String = "Last Name"
    Const LastNameColumnWidth As Int32 = 75

    Const MiddleInitialMappingColumn As String = "MiddleInitial"
    Const MiddleInitialHeaderColumn As String = "MI"
    Const MiddleInitialColumnWidth As Int32 = 75

    Const VendorIdMappingColumn As String = "VendorId"
    Const VendorIdHeaderColumn As String = "Vendor ID"
    Const VendorIdColumnWidth As Int32 = 75

    ''' <summary>
    ''' Vendor name gets 255 pixels, much wider than the 60 to 75 pixels of the other columns.
    ''' </summary>
    Const VendorNameMappingColumn As String = "VendorName"
    Const VendorNameHeaderColumn As String = "Vendor Name"
    Const VendorNameColumnWidth As Int32 = 255

#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting this does not touch the grid; the new list only appears when PopulateFoodInstruments
    ''' next runs, on load or after a search.
    ''' </summary>
    Public Property FIDispositionListItems() As FIDispositionListItems
        Get
            Return mFIDispositionListItems
        End Get
        Set(ByVal Value As FIDispositionListItems)
            mFIDispositionListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by AddColumnsToGrid, so changing it after load has no visible effect until the
    ''' columns are rebuilt.
    ''' </summary>
    Public Property SelectedSearchBy() As FIDispositionSearchByTypeEnum
        Get
            Return mSelectedSearchBy
        End Get
        Set(ByVal Value As FIDispositionSearchByTypeEnum)
            mSelectedSearchBy = Value
        End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' Creates the proxy once; later calls find it set and change nothing. The proxy keeps only the
    ''' last path segment of its built-in Url and joins it onto the configured WicServicesURL.
    ''' Credentials come from the current thread principal, so the cast throws if that identity is
    ''' not an IUser.
    ''' </summary>
    Public Sub FoodInstrumentServices()
        Dim settings As New SessionSettings
        Dim serviceUrl As String

        settings = SessionSettings.Load

        If mFoodInstrumentService Is Nothing Then
            mFoodInstrumentService = New ServiceAgents.FoodInstrumentServices.FoodInstrumentService()

            serviceUrl = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(mFoodInstrumentService.Url))
            mFoodInstrumentService.Url = serviceUrl
            mFoodInstrumentService.PreAuthenticate = True
            mFoodInstrumentService.Credentials = CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, IUser))
        End If
    End Sub

    'Purpose: This subroutine populates the food instruments grid.
    Private Sub PopulateFoodInstruments()
        ' Fills each item's display text from its status enum so the Benefit Status column, which
        ' maps to CheckStatusDescription, shows readable words. A status not listed here keeps
        ' whatever description it already had.
        Dim FIDispositionListItem As FIDispositionListItem
        Try
            For Each FIDispositionListItem In mFIDispositionListItems
                If FIDispositionListItem.CheckStatus = CheckStatusEnum.Expired Then
                    FIDispositionListItem.CheckStatusDescription = "Expired"

                ElseIf FIDispositionListItem.CheckStatus = CheckStatusEnum.Issued Then
                    FIDispositionListItem.CheckStatusDescription = "Issued"

                ElseIf FIDispositionListItem.CheckStatus = CheckStatusEnum.Redeemed Then
                    FIDispositionListItem.CheckStatusDescription = "Redeemed"

                ElseIf FIDispositionListItem.CheckStatus = CheckStatusEnum.Stolen Then
                    FIDispositionListItem.CheckStatusDescription = "Stolen"

                ElseIf FIDispositionListItem.CheckStatus = CheckStatusEnum.Voided Then
                    FIDispositionListItem.CheckStatusDescription = "Voided"

                ElseIf FIDispositionListItem.CheckStatus = CheckStatusEnum.Lost Then
                    FIDispositionListItem.CheckStatusDescription = "Lost"

                End If

            Next

            'Purpose: Load the FoodInstrument grid source, refresh the View and set the default selection
            dgFoodInstruments.DataSource = mFIDispositionListItems
            ' Row 0 is selected only when the list has items, so View Detail is enabled only when
            ' a current row exists to index into the list.
            dgFoodInstruments.Refresh()

            If FIDispositionListItems.Count > 0 Then

                dgFoodInstruments.Select(0)

                btnViewDetail.Enabled = True
            Else
                btnViewDetail.Enabled = False
            End If

        Catch ex As Exception
            ' Passes the error up to the load or search handler, which reports it through
            ' HandleException.
            Throw ex
        End Try
    End Sub

    'Purpose: Create a tablestyle object for binding
    Private Sub AddColumnsToGrid()

        ' A fresh BindingContext gives the grid its own position tracking for the newly bound list
        ' rather than reusing the form's.
        dgFoodInstruments.BindingContext = New BindingContext
        Dim tableStyle As New DataGridTableStyle
        tableStyle.RowHeadersVisible = False
        dgFoodInstruments.RowHeadersVisible = False
        ' The DataGrid applies a table style to a bound list only when MappingName equals the
        ' list's type name, here the FIDispositionListItems class.
        tableStyle.MappingName = "FIDispositionListItems"

        ' Column order follows the search key. A benefit-number search puts number and status
        ' first, a household or state ID search puts the person first, and a vendor search puts
        ' the vendor first. For example, a VendorId search yields Vendor ID, Vendor Name, Benefit
        ' No and Benefit Status.
        If mSelectedSearchBy = FIDispositionSearchByTypeEnum.CheckNumber Then
            GuiUtils.AddColumnToTableStyle(tableStyle, CheckNumberMappingColumn, CheckNumberHeaderColumn, CheckNumberColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, CheckStatusMappingColumn, CheckStatusHeaderColumn, CheckStatusColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, StateWicIdStatusMappingColumn, StateWicIdHeaderColumn, StateWicIdColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, HouseholdIdMappingColumn, HouseholdIdHeaderColumn, HouseholdIdColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, LastNameMappingColumn, LastNameHeaderColumn, LastNameColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, FirstNameMappingColumn, FirstNameHeaderColumn, FirstNameColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, MiddleInitialMappingColumn, MiddleInitialHeaderColumn, MiddleInitialColumnWidth, , HorizontalAlignment.Left)
        ElseIf mSelectedSearchBy = FIDispositionSearchByTypeEnum.HouseholdId Or mSelectedSearchBy = FIDispositionSearchByTypeEnum.StateWicId Then

            GuiUtils.AddColumnToTableStyle(tableStyle, StateWicIdStatusMappingColumn, StateWicIdHeaderColumn, StateWicIdColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, HouseholdIdMappingColumn, HouseholdIdHeaderColumn, HouseholdIdColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, LastNameMappingColumn, LastNameHeaderColumn, LastNameColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, FirstNameMappingColumn, FirstNameHeaderColumn, FirstNameColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, MiddleInitialMappingColumn, MiddleInitialHeaderColumn, MiddleInitialColumnWidth, , HorizontalAlignment.Left)

            GuiUtils.AddColumnToTableStyle(tableStyle, CheckNumberMappingColumn, CheckNumberHeaderColumn, CheckNumberColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, CheckStatusMappingColumn, CheckStatusHeaderColumn, CheckStatusColumnWidth, , HorizontalAlignment.Left)

        ElseIf mSelectedSearchBy = FIDispositionSearchByTypeEnum.VendorId Then
            GuiUtils.AddColumnToTableStyle(tableStyle, VendorIdMappingColumn, VendorIdHeaderColumn, VendorIdColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, VendorNameMappingColumn, VendorNameHeaderColumn, VendorNameColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, CheckNumberMappingColumn, CheckNumberHeaderColumn, CheckNumberColumnWidth, , HorizontalAlignment.Left)
            GuiUtils.AddColumnToTableStyle(tableStyle, CheckStatusMappingColumn, CheckStatusHeaderColumn, CheckStatusColumnWidth, , HorizontalAlignment.Left)
        End If

        ' The style is added only after all its columns exist. Turning off navigation stops the
        ' grid from offering child-relation links.
        dgFoodInstruments.TableStyles.Add(tableStyle)
        dgFoodInstruments.AllowNavigation = False
        tableStyle = Nothing
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Steps run in order: help, icon, service proxy, columns, data. The first failure skips the
    ''' remaining steps and is shown by HandleException, and the cursor is reset either way.
    ''' </summary>
    Private Sub frmFoodInstrumentDisposition_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim resourceMgr As ResourceManager
        Me.Cursor = Cursors.WaitCursor

        ' Picks the help file for the running application mode; any other mode leaves
        ' HelpNamespace as the designer set it.
        Select Case WIC.Common.Utilities.ApplicationMode
            Case WIC.Common.Utilities.ApplicationModeType.HOSOnly
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICHealthOffice, HelpIntegration.MainExecutableModeEnum.HealthOffice)
            Case WIC.Common.Utilities.ApplicationModeType.ClinicAndHOS
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICHealthOffice, HelpIntegration.MainExecutableModeEnum.ClinicAndHealthOfice)
            Case WIC.Common.Utilities.ApplicationModeType.ClinicOnly
                HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICHealthOffice, HelpIntegration.MainExecutableModeEnum.Clinic)
        End Select

        resourceMgr = New ResourceManager

        Try
            Me.Icon = resourceMgr.GetIcon( _
                    ResourceNameEnum.WIC_SYSTEM_ICON)

            FoodInstrumentServices()

            AddColumnsToGrid()
            PopulateFoodInstruments()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceMgr = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub 'frmFoodInstrumentDisposition_Load

    ''' <summary>
    ''' Disposing the form closes it.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Opens the search form modally and, on OK only, takes its result list and search mode before
    ''' redrawing the grid. The search form is disposed in Finally whether the dialog succeeds, is
    ''' cancelled or throws.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Dim searchForm As New frmFoodInstrumentSearch
        Try
            searchForm.LocationMode = True

            mFIDispositionListItems = New FIDispositionListItems
            'Purpose : if the user pressed the cancel button in the search form then dont query the DB,
            '          otherwise reload the grid with the search results
            Select Case searchForm.ShowDialog()
                Case System.Windows.Forms.DialogResult.OK

                    mFIDispositionListItems = searchForm.FIDispositionListItems
                    ' The search mode must be copied before AddColumnsToGrid runs so the new
                    ' columns match the new results.
                    Me.SelectedSearchBy = searchForm.mSelectionSearchBy
                    'clear the existing data in the grid
                    dgFoodInstruments.DataSource = Nothing
                    dgFoodInstruments.Refresh()
                    'Purpose: Clear the grid control before the new data is populated to avoid assertion and object reference to a memory location deallocated
                    dgFoodInstruments.TableStyles.Clear()

                    ' Redraw the grid control with new format style
                    AddColumnsToGrid()
                    PopulateFoodInstruments()
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            searchForm.Dispose()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the item at the grid's current row to the detail form by indexing the bound list. The
    ''' button is disabled when the list is empty, so this only runs when PopulateFoodInstruments
    ''' selected a row.
    ''' </summary>
    Private Sub btnViewDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDetail.Click

        Dim detailForm As New frmFoodInstrumentDetail
        Me.Cursor = Cursors.WaitCursor
        Try
            detailForm.FIDispositionListItem = CType(dgFoodInstruments.DataSource, FIDispositionListItems).Item(dgFoodInstruments.CurrentRowIndex)
            detailForm.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            detailForm.Dispose()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    'Purpose: This function is used to handle the Double click event of the Grid, upon calling Hittest()
    '         all the fields of the HittestInfo object will be populated
    '         If the Specified location in the datagrid is a Cell and if the RowNumber is not Empty then
    '         Post on screen the Detail from.
    Private Sub dgFoodInstruments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFoodInstruments.DoubleClick
        ' Control.MousePosition is in screen coordinates, so it is converted to grid client
        ' coordinates before the hit test.
        Dim HitTestInfo As System.Windows.Forms.DataGrid.HitTestInfo
        Dim MousePosition As Point

        Dim detailForm As New frmFoodInstrumentDetail
        Me.Cursor = Cursors.WaitCursor
        Try
            'Get the Mouse Position
            MousePosition = CType(dgFoodInstruments.PointToClient(Control.MousePosition), Point)
            'Perform the HitTest
            HitTestInfo = dgFoodInstruments.HitTest(MousePosition)

            'Purpose: Make sure we are over a DataCell
            If HitTestInfo.Type = System.Windows.Forms.DataGrid.HitTestType.Cell And dgFoodInstruments.CurrentCell.RowNumber >= 0 Then
                ' The item opened is taken from the current cell's row, which the grid has moved
                ' to on the click, and that row is selected so the highlight matches the detail
                ' shown.
                dgFoodInstruments.Select(dgFoodInstruments.CurrentCell.RowNumber)
                detailForm.FIDispositionListItem = CType(dgFoodInstruments.DataSource, FIDispositionListItems).Item(dgFoodInstruments.CurrentRowIndex)
                detailForm.ShowDialog()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The detail form is created before the hit test, so it is disposed here even when the
            ' click missed a cell and the form was never shown.
            detailForm.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmFoodInstrumentDisposition_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.HandleCreated
    End Sub

#End Region


End Class
