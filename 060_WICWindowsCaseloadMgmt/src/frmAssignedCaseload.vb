' Shows assigned caseload counts for each clinic or each agency, split into pregnant,
' breastfeeding, non-breastfeeding, children, infants and total columns. On load the form picks
' clinic or agency mode and builds a matching DataGrid table style. RefreshGrid then clears the
' grid and calls BindGrid, which fetches XML from the participant service, translates it into a
' fresh collection, sorts it and binds it. One mode flag decides which collection, column set and
' service call each step uses, so it must be set before the columns are built. Editing opens a
' separate dialog for the current row and reloads the grid when that dialog returns OK,
' reselecting the row recorded by the selection handler.
Option Explicit On 


Imports WIC.CaseloadMgmt
Imports WIC.Common
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Shared.Security
Imports WIC.LocalCache.BusinessRules
Imports WIC.FoodInstruments

Partial Public Class frmAssignedCaseload
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' ============================================================================
    '        INSTANCE VARIABLES
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Only used by the Load handler, to fetch the form icon.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
    ''' <summary>
    ''' Holds the agency rows while the form is in agency mode. BindGrid replaces it with a new
    ''' collection on every load, so any reference taken earlier goes stale after a refresh.
    ''' </summary>
    Private mAgencyCaseLoadListItems As AgencyCaseLoadListItems = New AgencyCaseLoadListItems
    ''' <summary>
    ''' Mode flag: True means clinic rows and clinic columns, False means agency rows and agency
    ''' columns. It is read by AddColumnsToDataGrid, RefreshGrid, BindGrid and the Edit handler.
    ''' </summary>
    Private mIsClinicCaseLoad As Boolean
    ''' <summary>
    ''' Holds the clinic rows while in clinic mode. Like the agency collection, BindGrid rebuilds it
    ''' on every load.
    ''' </summary>
    Private mClinicCaseloadListItems As ClinicCaseLoadListItems = New ClinicCaseLoadListItems

    ' -- Smart Devices Variable
    ' ----------------------------------------------------------------------------
    Private mAgency As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
    ''' <summary>
    ''' Both location values are read once, when the form instance is constructed, from the staff
    ''' member who is current at that moment.
    ''' </summary>
    Private mClinic As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
    ''' <summary>
    ''' Row to reselect after a reload. It starts at 0 and is updated by the grid's SelectionChanged
    ''' handler.
    ''' </summary>
    Private mSelectedIndex As Int32

#Region "Public Constants"

    '-- TableMapping
    ' ----------------------------------------------------------------------------
    Private Const AgencyTableMappingName As String = "AgencyCaseLoadListItems"
    ''' <summary>
    ''' The table style's MappingName must match the list name the DataGrid reports for the bound
    ''' collection. If it doesn't match, the grid ignores the style and shows its default columns.
    ''' </summary>
    Private Const ClinicTableMappingName As String = "ClinicCaseloadListItems"

    Private Const InitialAgencyWindowTitle As String = "Assigned CaseLoad"

#End Region
    ''' <summary>
    ''' Mapping names are the property names of the bound items. The clinic rows and the agency rows
    ''' expose differently named properties, so each mode has its own set, while both share the
    ''' header texts and widths.
    ''' </summary>
    Private Const ClinicMappingColumn As String = "Clinics"
    Private Const AgencyMappingColumn As String = "Agencys"

    Private Const AgencyHeaderColumn As String = "Agency"
    Private Const ClinicHeaderColumn As String = "Clinic"
    ''' <summary>
    ''' Also used for the agency name column. Either mode's layout totals 200+80+85+95+70+70+80 =
    ''' 680 pixels.
    ''' </summary>
    Private Const ClinicColumnWidth As Integer = 200

    Private Const PregnantMappingColumn As String = "Pregnantcaseload"
    Private Const PregnantHeaderColumn As String = "Pregnant"
    Private Const PregnantColumnWidth As Integer = 80
    Private Const BreastFeedMappingColumn As String = "Breastfeedingcaseload"
    Private Const BreastFeedHeaderColumn As String = "Breastfeeding"
    Private Const BreastFeedColumnWidth As Integer = 85
    Private Const NonBreastFeedMappingColumn As String = "Nonbreastfeedingcaseload"
    Private Const NonBreastFeedHeaderColumn As String = "Non-Breastfeeding"
    Private Const NonBreastFeedColumnWidth As Integer = 95
    Private Const ChildrenMappingColumn As String = "Childcaseload"
    Private Const ChildrenHeaderColumn As String = "Children"
    Private Const ChildrenColumnWidth As Integer = 70
    Private Const InfantsMappingColumn As String = "Infantcaseload"
    Private Const InfantsHeaderColumn As String = "Infants"
    Private Const InfantsColumnWidth As Integer = 70
    Private Const TotalMappingColumn As String = "Totalassignedcaseload"
    Private Const TotalHeaderColumn As String = "Total"
    Private Const TotalColumnWidth As Integer = 80

    '--Agency Codes
    Private Const AgencyInfantsMappingColumn As String = "CaseLoadInfant"
    ''' <summary>
    ''' Agency-mode properties that hold the same counts as the clinic-mode "...caseload" columns
    ''' above.
    ''' </summary>
    Private Const AgencyTotalMappingColumn As String = "CaseLoadTotalAssigned"
    Private Const AgencyPregnantMappingColumn As String = "CaseLoadPregnant"
    Private Const AgencyBreastFeedMappingColumn As String = "CaseLoadBreastFeeding"
    Private Const AgencyNonBreastFeedMappingColumn As String = "CaseLoadNonBreastFeeding"
    Private Const AgencyChildrenMappingColumn As String = "CaseLoadChild"

#Region "Constructor"

    ' ============================================================================
    '        Default Constructor
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
#End Region

#Region "Smart Device Properties"


    ' ============================================================================
    '        Get Set Property for the ClinicCaseloadListItems for the smart device
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Public Property ClinicCaseloadListItems() As ClinicCaseLoadListItems
        Get
            ' BindGrid replaces this collection on each bind, so a collection assigned through the
            ' setter is dropped at the next refresh.
            Return mClinicCaseloadListItems
        End Get
        Set(ByVal Value As ClinicCaseLoadListItems)
            mClinicCaseloadListItems = Value
        End Set
    End Property

    ' ============================================================================
    '        Get Set Property for the AgencyCaseloadListItems for the smart device
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Public Property AgencyCaseLoadListItems() As AgencyCaseLoadListItems
        Get
            Return mAgencyCaseLoadListItems
        End Get
        Set(ByVal Value As AgencyCaseLoadListItems)
            ' BindGrid replaces this collection with a freshly loaded one on each bind.
            mAgencyCaseLoadListItems = Value
        End Set
    End Property

    ' ============================================================================
    '        Get Set Property for the IsClinicCaseload for the smart device
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Public Property IsClinicCaseLoad() As Boolean
        Get
            ' The Load handler overwrites this value from GetCaseloadServiceSite, so a value set
            ' before the form is shown does not survive loading.
            Return mIsClinicCaseLoad
        End Get
        Set(ByVal Value As Boolean)
            mIsClinicCaseLoad = Value
        End Set
    End Property

#End Region


#Region " Drawing Code "

    ' ============================================================================
    '        ClearAssignedCaseloadDatagrid resets and clears the datagrid
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub ClearAssignedCaseloadDatagrid()


        '-- Reset BindingContext since DataGrid does not refresh
        '-- after data source is set to Nothing
        ' ----------------------------------------------------------------------------
        '
        dgAssignedCaseload.BindingContext = New BindingContext
        ' A new BindingContext is assigned before the data source is cleared, so the grid stops
        ' using the currency manager of the old list.
        dgAssignedCaseload.DataSource = Nothing

        ' -- Clear TableStyle
        ' ----------------------------------------------------------------------------
        '
        dgAssignedCaseload.Refresh()
        ' The styles must be emptied before AddColumnsToDataGrid runs again. Adding a second style
        ' with the same MappingName makes the TableStyles collection throw an ArgumentException.
        dgAssignedCaseload.TableStyles.Clear()

    End Sub

    ' ============================================================================
    '        AddColumnsToDataGrid adds the appropriate columns to the datagrid
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub AddColumnsToDataGrid()

        ' One style is built per call, holding the seven columns of the current mode. Each column
        ' is added with an empty format string and left alignment.
        Dim styles As New DataGridTableStyle

        '-- Style
        ' ----------------------------------------------------------------------------
        '
        styles.RowHeadersVisible = False

        '-- Add Clinic Columns
        ' ----------------------------------------------------------------------------
        If IsClinicCaseLoad = True Then


            '-- TableMapping
            ' ----------------------------------------------------------------------------
            '
            styles.MappingName = ClinicTableMappingName

            ' The first column shows the row's name, and the six count columns follow in the same
            ' order in both modes.
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, ClinicMappingColumn, ClinicHeaderColumn, ClinicColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, PregnantMappingColumn, PregnantHeaderColumn, PregnantColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, BreastFeedMappingColumn, BreastFeedHeaderColumn, BreastFeedColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, NonBreastFeedMappingColumn, NonBreastFeedHeaderColumn, NonBreastFeedColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, ChildrenMappingColumn, ChildrenHeaderColumn, ChildrenColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, InfantsMappingColumn, InfantsHeaderColumn, InfantsColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, TotalMappingColumn, TotalHeaderColumn, TotalColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)


        Else

            '-- TableMapping
            ' ----------------------------------------------------------------------------
            '
            styles.MappingName = AgencyTableMappingName

            ' The agency name column reuses the clinic width of 200, so both modes have the same
            ' layout.
            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyMappingColumn, AgencyHeaderColumn, ClinicColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyPregnantMappingColumn, PregnantHeaderColumn, PregnantColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyBreastFeedMappingColumn, BreastFeedHeaderColumn, BreastFeedColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyNonBreastFeedMappingColumn, NonBreastFeedHeaderColumn, NonBreastFeedColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyChildrenMappingColumn, ChildrenHeaderColumn, ChildrenColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyInfantsMappingColumn, InfantsHeaderColumn, InfantsColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

            WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(styles, AgencyTotalMappingColumn, TotalHeaderColumn, TotalColumnWidth, _
                                                              "", System.Windows.Forms.HorizontalAlignment.Left, False)

        End If 'IsClinicCaseLoad

        '-- Add TableStyle to Datagrid
        ' ----------------------------------------------------------------------------
        '
        dgAssignedCaseload.TableStyles.Add(styles)

        ' Sorting lets a user reorder rows by clicking a header. Navigation is turned off so the
        ' grid shows no child-relation links.
        dgAssignedCaseload.AllowSorting = True
        dgAssignedCaseload.AllowNavigation = False

        styles = Nothing

    End Sub 'AddColumnsToDataGrid

    ' ============================================================================
    '        RefreshGrid rebinds data to the datagrid
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub RefreshGrid()

        ' Any failure is rethrown to the caller, either the Load or the Edit handler, which
        ' reports it through HandleException.
        Try

            ' -- Clear DataSource and TableStyles
            ' ----------------------------------------------------------------------------
            ' 

            dgAssignedCaseload.DataSource = Nothing
            ' Clearing the styles here matters because Load calls AddColumnsToDataGrid just before
            ' RefreshGrid. Without this line, the second call would add a duplicate mapping name
            ' and throw.
            dgAssignedCaseload.TableStyles.Clear()
            dgAssignedCaseload.Refresh()

            ' -- add columns
            ' ----------------------------------------------------------------------------
            '
            AddColumnsToDataGrid()

            ' -- Reset BindingContext since DataGrid does not refresh
            ' -- after data source is set to Nothing
            ' --------------------------------------------------------------------------
            '
            dgAssignedCaseload.BindingContext = New BindingContext

            ' BindGrid reloads the data from the service, sorts it by id and binds it. The lines
            ' after it then sort the bound collection again, by the name column.
            If IsClinicCaseLoad = True Then

                ' -- Bind Collection
                ' ----------------------------------------------------------------------------
                BindGrid(mSelectedIndex)

                ' Sort ClinicCaseLoadListItems
                mClinicCaseloadListItems.Sort(ClinicMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' Maximum is set before Value because NumericUpDown throws if Value exceeds
                ' Maximum. For example, with 150 rows and the default Maximum of 100, setting
                ' Value first would fail. After both lines the box shows the full row count.
                nudEntries.Maximum = CDec(mClinicCaseloadListItems.Count)
                nudEntries.Value = CDec(mClinicCaseloadListItems.Count)

            Else

                ' -- Bind Collection
                ' ----------------------------------------------------------------------------
                BindGrid(mSelectedIndex)

                ' Sort AgencyCaseLoadListItems
                mAgencyCaseLoadListItems.Sort(AgencyMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' Same order and reason as in the clinic branch: raise Maximum to the row count
                ' first, then set Value to it.
                nudEntries.Maximum = CDec(mAgencyCaseLoadListItems.Count)
                nudEntries.Value = CDec(mAgencyCaseLoadListItems.Count)

            End If 'IsClinicAssignedCaseload


            dgAssignedCaseload.Refresh()

            ' The entries box is disabled when the grid shows no rows. This happens when the
            ' service returned an empty list.
            If dgAssignedCaseload.VisibleRowCount = 0 Then

                nudEntries.Enabled = False

            End If

        Catch ex As Exception

            ' Rethrown so the calling handler can report the failure to the user.
            Throw ex

        End Try

    End Sub 'RefreshGrid

    ' ============================================================================
    '        BindGrid binds data to the datagrid
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub BindGrid(ByVal rowIndex As Int32)

        '-- Member Variables
        ' ----------------------------------------------------------------------------
        ' 
        Dim mClinicCaseLoadListItem As New ClinicCaseLoadListItem, mAgencyCaseLoadListItem As New AgencyCaseLoadListItem, _
        svcResponse As String, strResponse As String, _
        sbStripedCaseload As System.Text.StringBuilder, _
        translator As New DRALENIA.BPDS.DataAccess.Translator, categories As BaseFoodCategories

        ' Each call builds a new collection, so rows from earlier loads are never mixed with fresh
        ' ones. The clinic branch passes two empty strings to the service and the agency branch
        ' passes one.
        Try

            If IsClinicCaseLoad = True Then

                mClinicCaseloadListItems = New ClinicCaseLoadListItems

                ' -- Get reply and handle response
                ' ----------------------------------------------------------------------------
                strResponse = ParticipantServices.GetClinicCaseLoadListItems(String.Empty, String.Empty)

                ' The translator fills the new collection from the service's XML reply, adding one
                ' item per row in the reply.
                translator.fromXML(strResponse, CType(mClinicCaseloadListItems, DRALENIA.BPDS.BusinessObjectCollection))

                For Each mClinicCaseLoadListItem In mClinicCaseloadListItems

                    '-- Striped Caseload
                    ' ----------------------------------------------------------------------------
                    '
                    categories = New BaseFoodCategories
                    sbStripedCaseload = New System.Text.StringBuilder


                    If mClinicCaseLoadListItem.ServicesiteId.Trim.Length Then

                        mClinicCaseLoadListItem.ServicesiteId = mClinicCaseLoadListItem.ServicesiteId


                    End If

                Next mClinicCaseLoadListItem
                ' The first sort puts clinic rows in service-site id order before binding.
                ' RefreshGrid re-sorts by the clinic name column afterwards.
                mClinicCaseloadListItems.Sort("ServicesiteId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                dgAssignedCaseload.DataSource = mClinicCaseloadListItems
                ' Select is only called when rows exist, because an empty grid has no row to
                ' select. rowIndex is the index remembered from the last selection change.
                If mClinicCaseloadListItems.Count > 0 Then
                    dgAssignedCaseload.Select(rowIndex)
                End If

            Else

                mAgencyCaseLoadListItems = New AgencyCaseLoadListItems

                ' -- Get reply and handle response
                ' ----------------------------------------------------------------------------
                svcResponse = ParticipantServices.GetAgencyCaseLoadListItems(String.Empty)

                ' Same as the clinic branch: the XML reply is translated into the newly created
                ' agency collection.
                translator.fromXML(svcResponse, CType(mAgencyCaseLoadListItems, DRALENIA.BPDS.BusinessObjectCollection))

                For Each mAgencyCaseLoadListItem In mAgencyCaseLoadListItems

                    '-- Striped Caseload
                    ' ----------------------------------------------------------------------------
                    '
                    sbStripedCaseload = New System.Text.StringBuilder


                    If mAgencyCaseLoadListItem.AgencyId.Trim.Length Then

                        mAgencyCaseLoadListItem.AgencyId = mAgencyCaseLoadListItem.AgencyId

                    End If

                Next mAgencyCaseLoadListItem

                ' Agency rows are ordered by agency id here. RefreshGrid then re-sorts them by the
                ' agency name column.
                mAgencyCaseLoadListItems.Sort("AgencyId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                dgAssignedCaseload.DataSource = mAgencyCaseLoadListItems
                ' Same guard as the clinic branch: nothing is selected when the reply held no
                ' rows.
                If mAgencyCaseLoadListItems.Count > 0 Then
                    dgAssignedCaseload.Select(rowIndex)
                End If

            End If 'IsClinicAssignedCaseload

        Catch ex As Exception

            ' Lets RefreshGrid, and through it the calling event handler, deal with service or
            ' translation errors.
            Throw ex

        Finally

            mAgencyCaseLoadListItem = Nothing

        End Try

    End Sub 'BindGrid

#End Region

#Region " Methods "

    ' ============================================================================
    '        Click event handler for the Cancel button.
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Setting DialogResult on a form shown modally closes it, and the caller receives Cancel.
        Me.Cursor = Cursors.WaitCursor

        Try

            Me.DialogResult = DialogResult.Cancel

        Catch ex As Exception

            ' Failures are reported with the form title as the caption, so nothing escapes the
            ' click handler.
            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub 'btnClose_Click

#End Region

#Region " Event Handlers "

    ' ============================================================================
    '        Set up the form.
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub frmAssignedCaseload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Icon, help file and help topic are set up before any data loads, so help works even
            ' if loading fails.
            Me.Icon = mResourceManager.GetIcon(4125)

            ' The help file path is resolved relative to the application's base directory. The
            ' keyword on the next line is looked up as a topic id.
            HelpProvider1.HelpNamespace = _
                System.AppDomain.CurrentDomain.BaseDirectory & _
                WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Clinic, _
                                                       WIC.Common.HelpIntegration.MainExecutableModeEnum.Administration)

            HelpProvider1.SetHelpKeyword(Me, "26501")
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

            ' The mode must be chosen before the columns and data are loaded, because both depend
            ' on it. The backing field is set directly, and the window title tells the user which
            ' mode is showing.
            If GetCaseloadServiceSite() Then
                mIsClinicCaseLoad = True
                Me.Text = "Assigned Caseload(Clinic)"
            Else
                mIsClinicCaseLoad = False
                Me.Text = "Assigned Caseload(Agency)"
            End If

            ' AddColumnsToDataGrid builds a style here, and RefreshGrid clears and rebuilds it at
            ' once. The grid therefore ends up with a single style.
            AddColumnsToDataGrid()
            RefreshGrid()

            dgAssignedCaseload.Refresh()

            ' Without edit permission the grid is made read-only, so its cells cannot be changed
            ' in place. The Edit button checks the same permission separately.
            If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Edit, Security.FeatureTypeEnum.StaffAssignClinicCaseload) Then

                dgAssignedCaseload.ReadOnly = True

            End If

        Catch Exception As Exception

            ' Any error from setup, the service call or binding is shown here, and the form stays
            ' open.
            HandleException(Exception, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub 'frmAssignedCaseload_Load


    ' ============================================================================
    '       Click event handler for the Edit button.
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click


        '-- Change to Does Not have permission than - has permission's
        ' ----------------------------------------------------------------------------
        If Not ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Edit, Security.FeatureTypeEnum.StaffAssignClinicCaseload) Then

            ' The message text comes from the resource manager, filled with the action name and
            ' the feature name.
            MsgBox(WIC.Common.ResourceManager.GetString(5109, New String() {"edit", "Assigned Caseload"}), _
            MsgBoxStyle.Exclamation, Me.Text)

        Else

            '-- Member Variables
            ' ----------------------------------------------------------------------------
            '
            Dim clinicCaseLoad As New ClinicCaseLoadListItem, agencyCaseLoad As New AgencyCaseLoadListItem, _
            frmEditAssignedCaseload As New frmEditAssignedCaseload

            ' The edit dialog receives the mode and the ids of the current row, is shown modally,
            ' and on OK triggers a full reload.
            Me.Cursor = Cursors.WaitCursor

            Try
                '-- Update IsClinicAssignedCaseload
                ' ----------------------------------------------------------------------------
                '
                frmEditAssignedCaseload.IsClinicCaseLoad = CStr(IsClinicCaseLoad)

                '-- IsClinicAssignedCaseload
                ' ----------------------------------------------------------------------------
                '
                If IsClinicCaseLoad = True Then

                    ' A nonzero Count converts to True. With an empty list no ids are passed, and
                    ' the edit dialog opens without them.
                    If mClinicCaseloadListItems.Count Then

                        ' --Set the Edit AssignClinicCaseLoads Clinic and Agency Id
                        ' ----------------------------------------------------------------------------
                        '
                        frmEditAssignedCaseload.ClinicId = mClinicCaseloadListItems.Item(dgAssignedCaseload.CurrentRowIndex).ServicesiteId
                        frmEditAssignedCaseload.AgencyId = CType(mClinicCaseloadListItems.Item(dgAssignedCaseload.CurrentRowIndex), AgencyCaseLoadListItem).AgencyId

                    End If

                Else

                    '-- IsAgencyAssignedCaseload
                    ' ----------------------------------------------------------------------------
                    '
                    If mAgencyCaseLoadListItems.Count Then

                        ' --Set the Edit AssignClinicCaseLoads Agency Id
                        ' ----------------------------------------------------------------------------
                        '
                        frmEditAssignedCaseload.AgencyId = mAgencyCaseLoadListItems.Item(dgAssignedCaseload.CurrentRowIndex).AgencyId

                    End If

                End If 'IsClinicCaseLoad

                ' Nothing is reloaded unless the dialog returns OK, so cancelling leaves the grid
                ' as it was.
                If frmEditAssignedCaseload.ShowDialog() = DialogResult.OK Then

                    '-- IsClinicAssignedCaseload
                    ' ----------------------------------------------------------------------------
                    '
                    If IsClinicCaseLoad = True Then

                        mClinicCaseloadListItems.Item(0).ServicesiteId = frmEditAssignedCaseload.ClinicCaseLoad.ClinicAssignedCaseLoad.ClinicId


                    Else

                        '-- IsAgencyAssignedCaseload
                        ' ----------------------------------------------------------------------------
                        '
                        mAgencyCaseLoadListItems.Item(0).AgencyId = frmEditAssignedCaseload.AgencyCaseLoad.AssignedCaseLoad.AgencyId

                    End If

                    ' The reload fetches fresh data from the service, and mSelectedIndex keeps the
                    ' row the user was on selected.
                    RefreshGrid()
                End If

            Catch Exception As Exception

                ' Errors from the edit dialog or from the reload are reported here, with the form
                ' title as the caption.
                HandleException(Exception, Me.Text)

            Finally

                Me.Cursor = Cursors.Default

            End Try

        End If 'frmPerm.edit

    End Sub 'btnEdit_Click


    ' ============================================================================
    '       Selection Changed event handler for the datagrid.
    ' ----------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------
    Private Sub dgAssignedCaseload_SelectionChanged() Handles dgAssignedCaseload.SelectionChanged

        ' -- Set Selected Row Index
        ' ----------------------------------------------------------------------------
        '
        mSelectedIndex = dgAssignedCaseload.CurrentCell.RowNumber

    End Sub 'dgAssignedCaseload_SelectionChanged

#End Region

End Class 'frmAssignedCaseload
