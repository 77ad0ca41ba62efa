' Shows, for one food instrument, the dates and reasons it was rejected, in a read-only grid. The
' caller sets CheckNumber before the form loads. On Load the form sets help, icon and label, then
' builds the shared service proxy, adds the column style and asks the service for the rejection
' list. Any failure in that sequence, help setup included, is caught and reported through
' HandleException.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Common

Imports WIC.Windows.Common

Public Class frmFoodInstrumentRejection
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"

    ''' <summary>
    ''' Check number sent to the rejection lookup and shown in the serial number label. It is passed
    ''' through unchecked.
    ''' </summary>
    Private mCheckNumber As String

    ''' <summary>
    ''' Proxy field filled by FoodInstrumentServices and used by RefreshGrid. RefreshGrid fails if
    ''' it runs first.
    ''' </summary>
    Dim mFoodInstrumentService As ServiceAgents.FoodInstrumentServices.FoodInstrumentService

    'Display columns
    Private Const QuantityMappingColumn As String = "RejectionDate"
    Private Const QuantityHeaderColumn As String = "Reject Date"
    Private Const QuantityColumnWidth As Integer = 80

    Private Const DescriptionMappingColumn As String = "RejectionReasonDesc"
    Private Const DescriptionHeaderColumn As String = "Reject Reason"
    Private Const DescriptionColumnWidth As Integer = 360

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
        ' This must equal the bound collection's type name, FIRejectionItems, or the grid ignores
        ' this style and shows default columns.
        ts.MappingName = "FIRejectionItems"

        'Add Quantity...
        GuiUtils.AddColumnToTableStyle(ts, QuantityMappingColumn, _
        QuantityHeaderColumn, QuantityColumnWidth, "", HorizontalAlignment.Left, False)

        'Add Description...
        GuiUtils.AddColumnToTableStyle(ts, DescriptionMappingColumn, _
        DescriptionHeaderColumn, DescriptionColumnWidth, "", HorizontalAlignment.Left, False)
        
        Me.dgRejectReasons.TableStyles.Add(ts)
        Me.dgRejectReasons.AllowSorting = True
        Me.dgRejectReasons.AllowNavigation = False
        ts = Nothing
    End Sub

    Private Sub RefreshGrid()
        Dim returnedXmlString As String
        Dim rejections As New FIRejectionItems
        Dim translator As New Translator
        Try
            ' Rejection data comes back as XML, and the translator fills the typed collection from
            ' it.
            returnedXmlString = mFoodInstrumentService.GetFoodInstrumentRejectionInfo(mCheckNumber)
            translator.fromXML(returnedXmlString, CType(rejections, Object))

            Me.dgRejectReasons.DataSource = rejections
            Me.dgRejectReasons.Refresh()
            ' With no rejections the grid stays empty and nothing is selected.
            If rejections.Count > 0 Then
                Me.dgRejectReasons.Select(0)
            End If
        Catch ex As Exception
            ' Rethrown so the Load handler shows the error.
            Throw ex
        End Try
    End Sub

    'Open Connetions to XML Web Services
    Public Sub FoodInstrumentServices()
        Dim session As New SessionSettings
        'Get the session settings loaded for the first time
        session = SessionSettings.Load

        ' Only the first call builds the proxy, so repeated calls cost just a settings load.
        If mFoodInstrumentService Is Nothing Then
            mFoodInstrumentService = New ServiceAgents.FoodInstrumentServices.FoodInstrumentService
            ' The proxy's own URL supplies only its file name, and the host and path come from
            ' WicServicesURL in the session settings.
            mFoodInstrumentService.Url = IO.Path.Combine(session.WicServicesURL, IO.Path.GetFileName(mFoodInstrumentService.Url))
            mFoodInstrumentService.PreAuthenticate = True
            ' Credentials come from the thread's current identity, which must cast to
            ' Security.IUser, and are sent with the first request because PreAuthenticate is set.
            mFoodInstrumentService.Credentials = Security.CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, Security.IUser))
        End If


    End Sub

    Private Sub frmFoodInstrumentRejection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor
        Dim resourceMgr As New ResourceManager

        Try
            'Help File Implementation
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicManager, HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' Points F1 help at topic 12400 of the shared help file.
            HelpProvider1.SetHelpKeyword(Me, "12400")

            Me.Icon = resourceMgr.GetIcon(BPDSIcon.CheckIcon)
            lblSerialNumberText.Text = CheckNumber
            'Open Connetions to XML Web Services
            FoodInstrumentServices()
            AddColumnsToDataGrid()
            ' Runs last because it needs both the proxy and the column style in place.
            RefreshGrid()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dispose()
    End Sub
End Class
