' Shows, in a read-only grid, the food items recorded for one food instrument. The caller sets
' CheckNumber before the form loads. On Load the form sets up help, its icon and the serial label,
' then creates the service proxy, adds the grid's column style and fetches the items.
' FoodInstrumentServices and RefreshGrid share the proxy field, so the proxy must exist before the
' grid is refreshed.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common

Public Class frmFoodInstrumentItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"

    ''' <summary>
    ''' Check number sent to the service to pick the items and shown in the serial number label. The
    ''' form does no check on it.
    ''' </summary>
    Private mCheckNumber As String

    ''' <summary>
    ''' Proxy created once by FoodInstrumentServices and reused by RefreshGrid. It stays Nothing
    ''' until that call.
    ''' </summary>
    Dim mFoodInstrumentService As ServiceAgents.FoodInstrumentServices.FoodInstrumentService
    'Display columns
    Private Const QuantityMappingColumn As String = "ItemQuantity"
    Private Const QuantityHeaderColumn As String = "Quantity"
    Private Const QuantityColumnWidth As Integer = 60

    Private Const DescriptionMappingColumn As String = "Description"
    Private Const DescriptionHeaderColumn As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 380

#End Region

#Region "Properties"

    Public Property CheckNumber() As String
        Get
            Return Me.mCheckNumber
        End Get
        Set(ByVal Value As String)
            Me.mCheckNumber = Value
        End Set
    End Property

#End Region

    Private Sub AddColumnsToDataGrid()
        
        Dim ts As New DataGridTableStyle
        ts.RowHeadersVisible = False
        ' The mapping name matches the bound collection's type name, which is how the DataGrid
        ' picks this style for FIDetailListItems.
        ts.MappingName = "FIDetailListItems"
        

        'Add Quantity...
        GuiUtils.AddColumnToTableStyle(ts, QuantityMappingColumn, _
        QuantityHeaderColumn, QuantityColumnWidth, "", HorizontalAlignment.Left, False)

        'Add Description...
        GuiUtils.AddColumnToTableStyle(ts, DescriptionMappingColumn, _
        DescriptionHeaderColumn, DescriptionColumnWidth, "", HorizontalAlignment.Left, False)
        
        Me.dgFoodItems.TableStyles.Add(ts)
        Me.dgFoodItems.AllowSorting = True
        Me.dgFoodItems.AllowNavigation = False
        ts = Nothing
    End Sub

    Private Sub RefreshGrid()
        Dim items As New FIDetailListItems
        Dim returnedXmlString As String
        Dim translator As New Translator
        Try
            ' The service returns the items as an XML string, and the translator fills the
            ' collection from it.
            returnedXmlString = mFoodInstrumentService.GetFoodItemDetailListItems(mCheckNumber)
            translator.fromXML(returnedXmlString, CType(items, Object))
            Me.dgFoodItems.DataSource = items
            Me.dgFoodItems.Refresh()
            ' An empty result leaves no row selected, because Select(0) needs a row to exist.
            If items.Count > 0 Then
                Me.dgFoodItems.Select(0)
            End If
        Catch ex As Exception
            ' Errors go back to the Load handler, which reports them through HandleException.
            Throw ex
        Finally
            translator = Nothing
            items = Nothing
        End Try
    End Sub

    'Open Connetions to XML Web Services
    Public Sub FoodInstrumentServices()
        Dim session As New SessionSettings
        'Get the session settings loaded for the first time
        session = SessionSettings.Load

        ' Because of this guard, later calls keep the first proxy with its URL and credentials,
        ' even though the settings are reloaded each time.
        If mFoodInstrumentService Is Nothing Then
            mFoodInstrumentService = New ServiceAgents.FoodInstrumentServices.FoodInstrumentService
            ' Keeps only the file name of the proxy's built-in URL and places it under the
            ' configured services base, so the server comes from session settings.
            mFoodInstrumentService.Url = IO.Path.Combine(session.WicServicesURL, IO.Path.GetFileName(mFoodInstrumentService.Url))
            mFoodInstrumentService.PreAuthenticate = True
            ' The cast needs the current principal's identity to be a Security.IUser. Otherwise it
            ' throws, and Load reports the error.
            mFoodInstrumentService.Credentials = Security.CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, Security.IUser))
        End If


    End Sub

    Private Sub frmFoodInstrumentItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        'Help File Implementation
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicManager, HelpIntegration.MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' With the TopicId navigator, the help file opens on topic 12500 for this form.
        HelpProvider1.SetHelpKeyword(Me, "12500")

        Dim resourceMgr As New ResourceManager

        Try
            Me.Icon = resourceMgr.GetIcon(BPDSIcon.VendorIcon)
            lblSerialNumberText.Text = CheckNumber

            'Open Connetions to XML Web Services
            FoodInstrumentServices()

            ' The proxy must exist before RefreshGrid runs, and the column style is registered
            ' before the data is bound.
            AddColumnsToDataGrid()
            RefreshGrid()

        Catch ex As Exception
            ' A caught error leaves the form open with whatever had loaded, and the wait cursor is
            ' still reset below.
            HandleException(ex, Me.Text)
        Finally

            resourceMgr = Nothing

        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dispose()
    End Sub
End Class
