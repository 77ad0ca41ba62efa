' Shows a small menu window that loads the cached county list once, keeps the counties of the
' state given by StateCode, and hands that list to either the agency listing or the address label
' print dialog. StateCode must be set before the form loads, because the Load handler trims it.
' Each child dialog is modal and is disposed as soon as it closes. Any handler's failure goes to
' HandleException with the window title.
Imports WIC.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS

Namespace WIC.AgencyOutreach
Public Class frmPrintSelection
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Local Variables"
    ''' <summary>
    ''' Must not be Nothing by Load time; with Nothing, Trim throws, the exception is reported and
    ''' mCounties stays Nothing.
    ''' </summary>
    Private mStateCode As String
    ''' <summary>
    ''' Filled once in Load and handed unchanged to each print dialog opened afterwards.
    ''' </summary>
    Private mCounties As Utilities.Counties

    Private Const WindowTitle As String = "Outreach System Outputs"

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Public Properties"
    ''' <summary>
    '''  Gets or sets the state code used to select the counties 
    '''  passed to the print windows.
    ''' </summary>
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Wired to btnClose, and disposes the form outright.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    Private Sub frmChangePrinter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rm As New Common.ResourceManager
            Me.Icon = rm.GetIcon(WindowCodes.Outreach)
            Me.Text = WindowTitle

            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            Dim counties As New Utilities.Counties
            Dim localData As New LocalCache.LocalReferenceData
            ' Loads the county cache into counties. The filter below then keeps only rows whose
            ' StateCode equals the trimmed state code, so a value of " NY " still matches "NY".
            localData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyCache, Utilities.Mapping.CountyMapping.GetMappings(), counties, Nothing, False)
            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mStateCode.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)
            mCounties = CType(counties.Search(filters), Utilities.Counties)
            localData = Nothing
            filters = Nothing

            ' If any earlier step throws, these images are never set, though Finally still
            ' restores the cursor.
            Me.btnAddressLabels.Image = rm.GetIcon(WindowCodes.Outreach_Agencies).ToBitmap
            Me.btnReports.Image = rm.GetIcon(WindowCodes.OutreachListingReports).ToBitmap

            rm = Nothing
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        Me.Cursor = Cursors.WaitCursor

        ' Created outside Try so that Finally can always dispose it, even when ShowDialog fails.
        Dim frmPrttxt As New frmPrintAgencyListing

        Try
            frmPrttxt.Counties = mCounties
            frmPrttxt.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            frmPrttxt.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnAddressLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddressLabels.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmPrttxt As New frmPrintAddressLabels

        Try
            frmPrttxt.Counties = mCounties
            frmPrttxt.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            frmPrttxt.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region
End Class
End Namespace
