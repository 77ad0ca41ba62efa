' Holds the state and entry settings of a high-risk analysis form, and builds the form's designer
' components. Callers can set the form mode, preload a vendor ID and fix the start and end dates
' before showing the form. Dictionaries keep criteria, areas, peer groups, vendors and corporate
' parents for lookup. Other fields record background worker names, failures and the order in which
' workers finish.
Imports System.ComponentModel
Imports DRALENIA.BPDS.Windows
Imports WIC.Participant.BusinessLogic
Imports WIC.Participant.BusinessEntities
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.Vendor.BusinessLogic
Imports WIC.Common
Imports WIC.Windows.Reporting
Imports Microsoft.Office.Interop

Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Every assignment reruns AccessControl, even one that does not change the mode.
    ''' </summary>
    Public Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            ' The value is stored before AccessControl runs, so that call happens after the new
            ' mode is in place.
            mMode = Value
            AccessControl()
        End Set
    End Property

#Region " Member Variables "
    Private mHRCriterias As New HighRiskCriterias
    ''' <summary>
    ''' The same criteria are keyed two ways, by tip string and by integer ID, so each can be looked
    ''' up directly.
    ''' </summary>
    Private mdicCriteriasByTip As New Generic.Dictionary(Of String, HighRiskCriteria)
    Private mdicCriteriasByID As New Generic.Dictionary(Of Integer, HighRiskCriteria)
    Private mdicAreas As New Generic.Dictionary(Of Integer, String)
    Private mdicPeerGroups As New Generic.Dictionary(Of String, String)
    Private mdicVendors As New Generic.Dictionary(Of String, String)
    Private mdicCorpParents As New Generic.Dictionary(Of Integer, String)
    Private mFormLoaded As Boolean = False
    Private mHighLightColor As Color = Color.Yellow
    Private mHighLightForeColor As Color = Color.Black
    Private mLockDates As Boolean = False
    Private lstThreadsWithErrors As New Generic.List(Of String)                 ' Background workers threads that had errors
    ''' <summary>
    ''' Maps each BackgroundWorker to the test name it runs.
    ''' </summary>
    Private mdicWorkersTestName As New Generic.Dictionary(Of ComponentModel.BackgroundWorker, String)
    Private mRows As New Generic.Dictionary(Of String, DataGridViewRow)
    ''' <summary>
    ''' This holds "-1" until a caller sets VendorID.
    ''' </summary>
    Private mPreloadedVendorid As String = "-1"
    Private mFormIsDirty As Boolean = False
    Private sFinishOrder As String = ""
    Private mbTimeoutError As Boolean = False
    Private mdicFail As New Generic.Dictionary(Of String, Generic.List(Of String))

#End Region

#Region "Properties "
    Public WriteOnly Property VendorID() As String
        Set(ByVal Value As String)
            mPreloadedVendorid = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting either date also disables its picker, hides btnInvestigate and sets mLockDates.
    ''' Neither setter clears these again.
    ''' </summary>
    Public WriteOnly Property StartDate() As Date
        Set(ByVal value As Date)
            uccStartDate.Value = value
            uccStartDate.Enabled = False
            btnInvestigate.Visible = False
            mLockDates = True
        End Set
    End Property
    Public WriteOnly Property EndDate() As Date
        Set(ByVal value As Date)
            uccEndDate.Value = value
            uccEndDate.Enabled = False
            btnInvestigate.Visible = False
            mLockDates = True
        End Set
    End Property
#End Region

    Private mlstVendorIdsRandomlySelected As Generic.List(Of String) = New Generic.List(Of String)

    Friend WithEvents HelpProvider1 As New HelpProvider
    Private mFromInvestigation As Boolean = False
    Public WriteOnly Property FromInvestigation() As Boolean
        Set(ByVal value As Boolean)
            mFromInvestigation = value
        End Set
    End Property

    Private mResourceManager As New WIC.Common.ResourceManager

    ' Local store of fiscal years and corresponding status
    Private mFiscalYearsSaved As DataSet = New DataSet()
    Private mLoadedFromSavedData As Boolean = False

    Private mFormats As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()

    ''' <summary>
    ''' The wait cursor covers InitializeComponent. The Finally block restores the default cursor
    ''' even when an exception is caught. Any exception goes to HandleException with the form's text
    ''' instead of being thrown.
    ''' </summary>
    Public Sub New()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
