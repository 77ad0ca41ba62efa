' Shows the data sync history of one agency in a read-only grid. The caller sets AgencyId before
' the form loads. The Load handler then builds the grid's column layout, fetches a DataSet from
' the data sync service agent and binds the first table when it has rows. The layout is tied to
' the bound table by the mapping name "DataSyncHistory", so the service's table must carry that
' name for these columns to appear. Clicking Close disposes the form.
Imports DRALENIA.BPDS.DataAccess
Imports ServiceAgents = WIC.ServiceAgents
Imports WIC.Windows.Common

Partial Public Class frmDataSyncHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Agency whose history is fetched; it is read only in the Load handler, so it must be set
    ''' before the form is shown.
    ''' </summary>
    Private mAgencyId As String
    Private mResourceManager As New WIC.Common.ResourceManager
    Private RowIndex As Integer

    ''' <summary>
    ''' Keeps the service result for the form's lifetime, because its first table stays bound as the
    ''' grid's DataSource.
    ''' </summary>
    Private mDsHistory As DataSet

#Region "Constants"

    Private Const WindowTitle As String = "View Data Sync History"

    ''' <summary>
    ''' A DataGridTableStyle applies only to a DataTable whose TableName equals this value; with any
    ''' other name the grid falls back to its default columns.
    ''' </summary>
    Private Const TableMappingName As String = "DataSyncHistory"

    ''' <summary>
    ''' Each group of constants gives a column's field name in the returned table, its header
    ''' caption and its width in pixels.
    ''' </summary>
    Private Const AgencyIdMappingColumn As String = "AGENCYID"
    Private Const AgencyIdHeaderText As String = "Agency ID"
    Private Const AgencyIdColumnWidth As Integer = 60

    Private Const ClinicIdMappingColumn As String = "SERVICESITEID"
    Private Const ClinicIdHeaderText As String = "Clinic ID"
    Private Const ClinicIdColumnWidth As Integer = 50

    Private Const EventTypeMappingColumn As String = "EVENTTYPEID"
    Private Const EventTypeHeaderText As String = "In/Out"
    Private Const EventTypeColumnWidth As Integer = 45

    Private Const CheckInDateMappingColumn As String = "CHECKINDTTM"
    Private Const CheckInDateAddressHeaderText As String = "Check-in Date"
    Private Const CheckInDateAddressColumnWidth As Integer = 125

    Private Const CheckOutDateMappingColumn As String = "CHECKOUTDTTM"
    Private Const CheckOutDateAddressHeaderText As String = "Check-out Date"
    Private Const CheckOutDateAddressColumnWidth As Integer = 125

    Private Const UseridMappingColumn As String = "USERID"
    Private Const UseridHeaderText As String = "User ID"
    Private Const UseridColumnWidth As Integer = 100

    Private Const MachineidMappingColumn As String = "MACHINEID"
    Private Const MachineidHeaderText As String = "Machine ID"
    Private Const MachineidColumnWidth As Integer = 100

    Private Const DatabaseVersionMappingColumn As String = "DATABASEVERSION"
    Private Const DatabaseVersionHeaderText As String = "Database Version"
    Private Const DatabaseVersionColumnWidth As Integer = 100

    Private Const SoftwareVersionMappingColumn As String = "SOFTWAREVERSION"
    Private Const SoftwareVersionHeaderText As String = "Software Version"
    Private Const SoftwareVersionColumnWidth As Integer = 100

    Private Const WebServiceUrlMappingColumn As String = "WEBSERVICEURL"
    Private Const WebServiceUrlHeaderText As String = "Web Service URL"
    Private Const WebServiceUrlColumnWidth As Integer = 200

    Private Const CreateUserIdMappingColumn As String = "CREATEUSERID"
    Private Const CreateUserIdHeaderText As String = "Create Userid"
    Private Const CreateUserIdColumnWidth As Integer = 100

    Private Const CreateDateMappingColumn As String = "CREATEDTTM"
    Private Const CreateDateHeaderText As String = "Created Date"
    Private Const CreateDateColumnWidth As Integer = 125

    Private Const ModifyUseridIdMappingColumn As String = "MODIFYUSERID"
    Private Const ModifyUseridHeaderText As String = "Modify Userid"
    Private Const ModifyUseridColumnWidth As Integer = 80

    Private Const ModifyDateMappingColumn As String = "MODIFYDTTM"
    Private Const ModifyDateHeaderText As String = "Modify Date"
    Private Const ModifyDateColumnWidth As Integer = 80

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Builds one table style with fourteen columns, all left-aligned. The order of the calls sets
    ''' the left-to-right column order. It runs once per load, because the grid rejects a second
    ''' style with the same mapping name.
    ''' </summary>
    Private Sub AddColumnsToGrid()

        Dim DataGridTbleStyl As New DataGridTableStyle

        ' Hides the row selector strip so that only data columns are shown.
        DataGridTbleStyl.RowHeadersVisible = False
        DataGridTbleStyl.MappingName() = TableMappingName

        'Data columns
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, AgencyIdMappingColumn, AgencyIdHeaderText, AgencyIdColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, ClinicIdMappingColumn, ClinicIdHeaderText, ClinicIdColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, EventTypeMappingColumn, EventTypeHeaderText, EventTypeColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, CheckInDateMappingColumn, CheckInDateAddressHeaderText, 125, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, CheckOutDateMappingColumn, CheckOutDateAddressHeaderText, 125, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, UseridMappingColumn, UseridHeaderText, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, MachineidMappingColumn, MachineidHeaderText, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, DatabaseVersionMappingColumn, DatabaseVersionHeaderText, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, SoftwareVersionMappingColumn, SoftwareVersionHeaderText, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, WebServiceUrlMappingColumn, WebServiceUrlHeaderText, WebServiceUrlColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, CreateUserIdMappingColumn, CreateUserIdHeaderText, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, CreateDateMappingColumn, CreateDateHeaderText, 125, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, ModifyUseridIdMappingColumn, ModifyUseridHeaderText, 80, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(DataGridTbleStyl, ModifyDateMappingColumn, ModifyDateHeaderText, 80, "", HorizontalAlignment.Left, False)
        ' The style takes effect only once a table with the matching name is bound in the Load
        ' handler.
        dgDataSyncHistory.TableStyles.Add(DataGridTbleStyl)

        ' Turns off relation links, so the user stays on the single history table.
        dgDataSyncHistory.AllowNavigation = False

    End Sub
#End Region

#Region " Event Handlers "

    Private Sub frmDataSyncHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor covers the help setup, the service call and the binding, and the Finally
        ' block restores it even when the fetch fails.
        Me.Cursor = Cursors.WaitCursor

        ' Builds the help file's full path from the application's base directory, so F1 opens the
        ' topic given by the keyword below, looked up as a topic id.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICSysAdmin, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpKeyword(Me, "101700")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Dim Translator As New Translator

        Try
            Icon = mResourceManager.GetIcon(4068)
            Text = WindowTitle

            ' The style must be registered before the DataSource is set, so that binding picks up
            ' the custom columns.
            AddColumnsToGrid()

            Dim Service As New ServiceAgents.DataSyncServicesMIMETOAgent
            ' If this call throws or returns Nothing, control passes to the Catch block and the
            ' grid stays unbound.
            mDsHistory = Service.GetAllDSHistory(AgencyId)

            ' A DataSet with no tables or an empty first table leaves the grid unbound; the guard
            ' also ensures that the row selection below has a row to select.
            If (mDsHistory.Tables.Count > 0 AndAlso mDsHistory.Tables(0).Rows.Count > 0) Then

                'Populate data grid with rows
                dgDataSyncHistory.Refresh()
                dgDataSyncHistory.BindingContext = New BindingContext 'clears prior bindings
                ' Binds the DataTable directly, so the style above matches it by its TableName.
                dgDataSyncHistory.DataSource = mDsHistory.Tables(0)

                dgDataSyncHistory.Refresh()
                ' Highlights the first row, which exists because of the row-count guard.
                dgDataSyncHistory.Select(0)

            End If

        Catch ex As Exception
            ' Reports the error with the window title as its caption, and the form stays open.
            HandleException(ex, Text)

        Finally
            Translator = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form both closes it and releases its resources.
        Dispose()
    End Sub

#End Region


End Class
