' Shows one high-risk criterion for one vendor as a dialog: the constructor fills the labels,
' keeps the vendor ID and date range, and prepares a food instrument web service proxy. Loading
' wires up F1 help, OK closes with DialogResult.OK, and the FI details button opens a modal
' redeemed-instruments form for the same vendor and dates.
Imports System.IO
Imports System.Web.Services
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.ServiceAgents.FoodInstrumentServices
Imports WIC.Vendor
Imports WIC.Windows.Common

Public Class frmHiRisk_AnalysisData

    'Private Resource Manager
    Private mResourceManager As ResourceManager = New ResourceManager

    'Private variable to hold name of variables so that  They can be most efficiently persist through the life of the screen
    Dim mdtStart As Date
    Dim mdtEnd As Date

    Friend HelpProvider1 As HelpProvider = New HelpProvider()

    Private mFIDispositionListItems As FIDispositionListItems
    Private mFoodInstrumentService As FoodInstrumentService
    Private mVendorID As String      'required to pass to the FoodInstrumentsRedeemed screen for the FI Details button
#Region "Constructors"
    Public Sub New(ByVal vendorName As String, ByVal value As String, ByVal criteria As HighRiskCriteria, ByVal vendorID As String, ByVal DateStart As Date, ByVal DateEnd As Date, ByVal stampNumber As String)
        MyBase.New()
        ' The wait cursor is restored in Finally, so it resets even when a label or the service
        ' setup throws; every handler below repeats this.
        Me.Cursor = Cursors.WaitCursor
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            'Add any initialization after the InitializeComponent() call.
            Me.lblVendorName.Text = vendorName
            Me.lblTip.Text = criteria.Tip
            Me.lblValue.Text = value
            Me.lblCName.Text = criteria.Name
            Me.lblCDescription.Text = criteria.Description
            Me.lblID.Text = vendorID
            Me.lblStamp.Text = stampNumber

            mVendorID = vendorID
            mdtStart = DateStart
            mdtEnd = DateEnd


            ' Call the Food Instrument Services
            FoodInstrumentServices()


        Catch ex As Exception
            ' Errors go to HandleException with the form caption instead of being rethrown, so
            ' construction finishes with possibly partly filled labels.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The help path is the application's base directory plus the relative path returned
            ' for the Windows executable in view mode; with TopicId navigation, F1 on the form
            ' opens the topic keyed below.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Windows, HelpIntegration.MainExecutableModeEnum.View)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "31300")
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Setting DialogResult before Close lets a caller using ShowDialog read OK.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnViewFIDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFIDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objFrmHiRisk_FoodInstRedeemed As New frmHiRisk_FoodInstRedeemed(mVendorID, mdtStart, mdtEnd)
            objFrmHiRisk_FoodInstRedeemed.ShowDialog()
            ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
            objFrmHiRisk_FoodInstRedeemed.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Public Sub FoodInstrumentServices()
        Dim settings As New SessionSettings
        settings = SessionSettings.Load()

        ' The proxy is created once; later calls keep the existing instance.
        If mFoodInstrumentService Is Nothing Then
            mFoodInstrumentService = New FoodInstrumentService
            ' Only the file name of the proxy's built-in URL is kept, combined with the configured
            ' services base URL.
            mFoodInstrumentService.Url = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(mFoodInstrumentService.Url))
            mFoodInstrumentService.PreAuthenticate = True
            mFoodInstrumentService.Credentials = WIC.Security.CredentialProvider.GetCredentials(Threading.Thread.CurrentPrincipal.Identity)
        End If
    End Sub
#End Region
End Class
