' Shows a grid of food instrument disposition items and lets the user open any row in a detail
' dialog. The caller sets FIDispositionListItems and SelectedSearchBy before showing the form. On
' load it prepares the service agent, builds the grid columns for the current search mode, then
' fills each item's status text and binds the list. The search button swaps in a list from a
' search dialog and rebuilds the grid in the same order. The detail button and a double-click both
' pass the grid's current item to the detail form.
Imports WIC.FoodInstruments.Utilities

Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Base

Imports WIC.FoodInstruments


Public Class frmEBTFoodInstrumentDisposition
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    ''' <summary>
    ''' Search mode; AddColumnsToGrid reads it to choose which columns appear and in what order.
    ''' </summary>
    Private mSelectedSearchBy As FIDispositionSearchByTypeEnum
    Private mFoodInstrumentService As WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService
    ''' <summary>
    ''' List bound to the grid; PopulateFoodInstruments writes CheckStatusDescription onto its items
    ''' before binding.
    ''' </summary>
    Private mFIDispositionListItems As FIDispositionListItems

    ''' <summary>
    ''' Each column is described by three constants: the item property it maps to, its header text
    ''' and its width in pixels.
    ''' </summary>
    Private Const PANMappingColumn As String = "CheckNumber"
    Private Const PANHeaderColumn As String = "Serial No"
    Private Const PANColumnWidth As Integer = 60

    Private Const StatusMappingColumn As String = "CheckStatusDescription"
    Private Const StatusHeaderColumn As String = "Status"
    Private Const StatusColumnWidth As Integer = 75

    Private Const StateWicIdStatusMappingColumn As String = "StateWicId"
    Private Const StateWicIdHeaderColumn As String = "State WIC ID"
    Private Const StateWicIdColumnWidth As Integer = 75

    Private Const HouseholdIdMappingColumn As String = "HouseholdId"
    Private Const HouseholdIdHeaderColumn As String = "Household ID"
    Private Const HouseholdIdColumnWidth As Integer = 75

    Private Const FirstNameMappingColumn As String = "FirstName"
    Private Const FirstNameHeaderColumn As String = "First Name"
    Private Const FirstNameColumnWidth As Integer = 75

    Private Const LastNameMappingColumn As String = "LastName"
    Private Const LastNameHeaderColumn As String = "Last Name"
    Private Const LastNameColumnWidth As Integer = 75

    Private Const MiddleInitialMappingColumn As String = "MiddleInitial"
    Private Const MiddleInitialHeaderColumn As String = "MI"
    Private Const MiddleInitialColumnWidth As Integer = 75


    Private Const VendorIdMappingColumn As String = "VendorId"
    Private Const VendorIdHeaderColumn As String = "Vendor ID"
    Private Const VendorIdColumnWidth As Integer = 75

    Private Const VendorNameMappingColumn As String = "VendorName"
    Private Const VendorNameHeaderColumn As String = "Vendor Name"
    ''' <summary>
    ''' Vendor name gets the widest column, 255 pixels, against 75 for most others.
    ''' </summary>
    Private Const VendorNameColumnWidth As Integer = 255


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Property FIDispositionListItems() As FIDispositionListItems
        Get
            Return mFIDispositionListItems
        End Get
        Set(ByVal Value As FIDispositionListItems)
            mFIDispositionListItems = Value
        End Set
    End Property

    Public Property SelectedSearchBy() As FIDispositionSearchByTypeEnum
        Get
            Return mSelectedSearchBy
        End Get
        Set(ByVal Value As FIDispositionSearchByTypeEnum)
            mSelectedSearchBy = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates the service agent only once, pointing it at the session's services base with the
    ''' proxy's own file name appended; later calls keep the existing agent and its credentials.
    ''' </summary>
    Public Sub FoodInstrumentServices()

        Dim aSession As WIC.Common.SessionSettings
        aSession = New WIC.Common.SessionSettings
 
        ' Load replaces the instance created above, so the session values come from the stored
        ' settings.
        aSession = WIC.Common.SessionSettings.Load

        If ( _
            mFoodInstrumentService Is Nothing _
           ) Then

            mFoodInstrumentService = New WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService
            ' Path.Combine inserts a backslash unless the base ends with a separator such as "/",
            ' so WicServicesURL should end with "/" for a well-formed URL.
            mFoodInstrumentService.Url = System.IO.Path.Combine( _
                                            aSession.WicServicesURL, _
                                            System.IO.Path.GetFileName(mFoodInstrumentService.Url))

            ' Credentials go with the first request instead of waiting for the server to
            ' challenge.
            mFoodInstrumentService.PreAuthenticate = True

            ' CType throws InvalidCastException if the current identity does not implement
            ' WIC.Security.IUser; during load that reaches HandleException.
            mFoodInstrumentService.Credentials = WIC.Security.CredentialProvider.GetCredentials( _
                                                    CType(System.Threading.Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If
    End Sub
    ''' <summary>
    ''' Turns each item's CheckStatus enum into display text, then binds the list and sets up the
    ''' first row. Statuses not matched below keep whatever description they already had. A list
    ''' that is Nothing makes For Each throw NullReferenceException.
    ''' </summary>
    Private Sub PopulateFoodInstruments()
        Try
            ' establish status for display
            Dim aFIDisposition As FIDispositionListItem

            ' loop thru each Food Instrument list item and assign meaningful status name to property for display.
            ' NOTE this fxn is used for normal and dispose types of lists due to equivalent columns for dispay
            ' therefore certain fields in dispose list are assigned but will not be displayed for this flavor.
            For Each aFIDisposition In mFIDispositionListItems
                ' perform status designations here for display
                If aFIDisposition.CheckStatus = FICheckStatusEnum.Expired Then
                    aFIDisposition.CheckStatusDescription = "Expired"
                ElseIf aFIDisposition.CheckStatus = FICheckStatusEnum.Issued Then
                    aFIDisposition.CheckStatusDescription = "Issued"
                ElseIf aFIDisposition.CheckStatus = FICheckStatusEnum.Redeemed Then
                    aFIDisposition.CheckStatusDescription = "Redeemed"
                ElseIf aFIDisposition.CheckStatus = FICheckStatusEnum.Stolen Then
                    aFIDisposition.CheckStatusDescription = "Stolen"
                ElseIf aFIDisposition.CheckStatus = FICheckStatusEnum.Voided Then
                    aFIDisposition.CheckStatusDescription = "Voided"
                ElseIf aFIDisposition.CheckStatus = FICheckStatusEnum.PartialRdm Then
                    aFIDisposition.CheckStatusDescription = "Partial Rdm"
                End If
            Next

            ' Binding comes after the descriptions are set, so the Status column shows them from
            ' the first paint.
            dgFoodInstruments.DataSource = mFIDispositionListItems
            dgFoodInstruments.Refresh()

            'Highlight first row
            If Me.FIDispositionListItems.Count > 0 Then
                dgFoodInstruments.Select(0)
                Me.btnViewDetail.Enabled = True
            Else
                Me.btnViewDetail.Enabled = False
            End If

        Catch ex As Exception
            'handle exception in calling sub
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds one table style whose columns depend on mSelectedSearchBy and adds it to the grid. It
    ''' must run before the list is bound and at most once per cleared TableStyles collection.
    ''' </summary>
    Private Sub AddColumnsToGrid()
        ' A fresh BindingContext drops currency managers left over from an earlier binding.
        dgFoodInstruments.BindingContext = New BindingContext()

        Dim aTableStyle As New DataGridTableStyle
        aTableStyle.RowHeadersVisible = False

        dgFoodInstruments.RowHeadersVisible = False
        ' The style takes effect only when this matches the list name the grid reports for the
        ' bound collection; otherwise the grid shows its default columns.
        aTableStyle.MappingName = "FIDispositionListItems"

        ' set up table displays based on datasource used (determined via parameters)

        ' determine datasource to be displayed
        If ( _
            mSelectedSearchBy = FIDispositionSearchByTypeEnum.SearchByPAN _
            ) Then
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, PANMappingColumn, PANHeaderColumn, PANColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, StatusMappingColumn, StatusHeaderColumn, StatusColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, StateWicIdStatusMappingColumn, StateWicIdHeaderColumn, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, HouseholdIdMappingColumn, HouseholdIdHeaderColumn, HouseholdIdColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, LastNameMappingColumn, LastNameHeaderColumn, LastNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, FirstNameMappingColumn, FirstNameHeaderColumn, FirstNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, MiddleInitialMappingColumn, MiddleInitialHeaderColumn, MiddleInitialColumnWidth, "", HorizontalAlignment.Left, False)

        ElseIf ( _
            mSelectedSearchBy = FIDispositionSearchByTypeEnum.SearchByStateWicId Or _
            mSelectedSearchBy = FIDispositionSearchByTypeEnum.SearchByHouseholdId _
            ) Then
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, StateWicIdStatusMappingColumn, StateWicIdHeaderColumn, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, HouseholdIdMappingColumn, HouseholdIdHeaderColumn, HouseholdIdColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, LastNameMappingColumn, LastNameHeaderColumn, LastNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, FirstNameMappingColumn, FirstNameHeaderColumn, FirstNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, MiddleInitialMappingColumn, MiddleInitialHeaderColumn, MiddleInitialColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, PANMappingColumn, PANHeaderColumn, PANColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, StatusMappingColumn, StatusHeaderColumn, StatusColumnWidth, "", HorizontalAlignment.Left, False)

        ElseIf _
            mSelectedSearchBy = FIDispositionSearchByTypeEnum.SearchByVendor Then
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, VendorIdMappingColumn, VendorIdHeaderColumn, VendorIdColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, VendorNameMappingColumn, VendorNameHeaderColumn, VendorNameColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, PANMappingColumn, PANHeaderColumn, PANColumnWidth, "", HorizontalAlignment.Left, False)
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aTableStyle, StatusMappingColumn, StatusHeaderColumn, StatusColumnWidth, "", HorizontalAlignment.Left, False)
        End If

        ' The grid rejects a second style with the same mapping name with ArgumentException, which
        ' is why the search handler clears TableStyles before calling again.
        dgFoodInstruments.TableStyles.Add(aTableStyle)

        ' Hides the navigation links the DataGrid would otherwise show for child lists.
        dgFoodInstruments.AllowNavigation = False

        aTableStyle = Nothing

    End Sub
    ''' <summary>
    ''' Order matters: the agent is prepared first, and the columns are built before
    ''' PopulateFoodInstruments binds the list. Any failure is reported through HandleException
    ''' rather than closing the form.
    ''' </summary>
    Private Sub frmFoodInstrumentDisposition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file is resolved one folder above the application's base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Dim aResourceMgr As New WIC.Common.ResourceManager()

        Try
            ' The form icon is fetched from the resource manager by its numeric id.
            Me.Icon = aResourceMgr.GetIcon(New System.Decimal(4130L))

            Call FoodInstrumentServices()
            Call AddColumnsToGrid()
            Call PopulateFoodInstruments()

        Catch ex As Exception
            'handle any error that has occured here
            HandleException(ex, Me.Text)
        Finally
            aResourceMgr = Nothing
        End Try

        ' Placed after the Try block, so the cursor is restored even when an exception was
        ' handled.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form also closes it.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Shows the search dialog and, only on OK, takes its list and search mode, clears the grid and
    ''' rebuilds it. On cancel the field holds the empty list created below, while the grid stays
    ''' bound to the list it already showed.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Me.Cursor = Cursors.WaitCursor
        Dim aEBTFoodInstrumentSearchForm As New frmEBTFoodInstrumentSearch()

        Try

            aEBTFoodInstrumentSearchForm.LocationMode = True

            mFIDispositionListItems = New FIDispositionListItems

            If aEBTFoodInstrumentSearchForm.ShowDialog() = DialogResult.OK Then
                ' get list of instruments returned and place it in the gridview
                mFIDispositionListItems = aEBTFoodInstrumentSearchForm.FIDispositionListItems
                ' Reads the search form's mSelectionSearchBy field so the columns match the kind
                ' of search just run.
                Me.SelectedSearchBy = aEBTFoodInstrumentSearchForm.mSelectionSearchBy
                ' clear the datagrid
                dgFoodInstruments.DataSource = Nothing
                dgFoodInstruments.Refresh()
                dgFoodInstruments.TableStyles.Clear()
                Call AddColumnsToGrid()
                Call PopulateFoodInstruments()
            End If

        Catch ex As Exception
            'handle any error that has occured here
            HandleException(ex, Me.Text)
        Finally
            ' The search dialog is disposed whether or not it returned OK.
            aEBTFoodInstrumentSearchForm.Dispose()
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the detail dialog for the grid's current row.
    ''' </summary>
    Private Sub btnViewDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDetail.Click
        Dim aEBTFoodInstrumentDetailTracking As New frmEBTFIDetail()

        Me.Cursor = Cursors.WaitCursor
        Try
            'Work out which record we are selecting by getting th mapping index and binding it to a 
            'fooinstrument detail list box control via method hook up in the fi detail form
            aEBTFoodInstrumentDetailTracking.FIDispositionListItem = CType(dgFoodInstruments.DataSource, FIDispositionListItems).Item(dgFoodInstruments.CurrentRowIndex)
            aEBTFoodInstrumentDetailTracking.ShowDialog()
        Catch ex As Exception
            'handle any error that has occured here
            HandleException(ex, Me.Text)
        Finally
            ' The detail form is disposed even when it was never shown.
            aEBTFoodInstrumentDetailTracking.Dispose()
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens details only when the double-click lands on a data cell; clicks on headers or empty
    ''' space do nothing.
    ''' </summary>
    Private Sub dgFoodInstruments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFoodInstruments.DoubleClick
        Dim aEBTFoodInstrumentDetailTracking As New frmEBTFIDetail()
        Dim aHitTestInfo As System.Windows.Forms.DataGrid.HitTestInfo
        Dim aPoint As Point

        Me.Cursor = Cursors.WaitCursor
        Try
            ' MousePosition is in screen coordinates and must be converted to grid client
            ' coordinates before HitTest.
            aPoint = dgFoodInstruments.PointToClient(System.Windows.Forms.Control.MousePosition)
            aHitTestInfo = dgFoodInstruments.HitTest(aPoint)

            ' VB's And evaluates both sides, so CurrentCell is read even when the hit test does
            ' not find a cell.
            If aHitTestInfo.Type = System.Windows.Forms.DataGrid.HitTestType.Cell And dgFoodInstruments.CurrentCell.RowNumber >= 0 Then
                ' Highlights the whole row before opening details, so the selection matches the
                ' item shown.
                dgFoodInstruments.Select(dgFoodInstruments.CurrentCell.RowNumber)

                'Work out which record we are selecting by getting th mapping index and binding it to a 
                'fooinstrument detail list box control via method hook up in the fi detail form
                aEBTFoodInstrumentDetailTracking.FIDispositionListItem = CType(dgFoodInstruments.DataSource, FIDispositionListItems).Item(dgFoodInstruments.CurrentRowIndex)
                aEBTFoodInstrumentDetailTracking.ShowDialog()
            End If

        Catch ex As Exception
            'handle any error that has occured here
            HandleException(ex, Me.Text)
        Finally
            aEBTFoodInstrumentDetailTracking.Dispose()
            ' The cursor is reset in Finally here, so it is restored on every path, including the
            ' one where nothing opens.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
End Class
