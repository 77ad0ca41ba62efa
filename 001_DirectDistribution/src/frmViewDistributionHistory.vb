' Shows the distribution history of one item for one serial number in a read-only grid, with
' footer totals. The caller sets SerialNo, DistributionItemID and DistributionItemDesc before the
' form loads. On Load, InitializeInterface calls GetDistributionHistory, which asks the
' DirectDistribution service for XML and translates it into the shared DistributionHistoryItems
' collection, which is bound to dgDistHistory. The collection is then summed into the footer
' labels, and a table style that maps its columns onto the item properties is added.
Imports WIC.Windows.Common
Imports WIC.DirectDistribution
Imports WIC.Utilities
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents

Partial Public Class frmViewDistributionHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Constant Declarations"

    'Text titles for popup labels
    Private Const InitialWindowTitle As String = "Distribution History"
    ''' <summary>
    ''' Entries ending in _CH are grid column headers; those ending in _CN are the item property
    ''' names that each column binds to.
    ''' </summary>
    Private Const BrandFoodItem_CH As String = "Brand Food Item"
    Private Const DistributionDate_CH As String = "Distribution Date"
    Private Const Units_CH As String = "Units"
    Private Const UnitPrice_CH As String = "Unit Price"
    Private Const TotalPrice_CH As String = "Total Price"
    Private Const BrandFoodItem_CN As String = "BrandFoodItem"
    Private Const DistributionDate_CN As String = "DistributionDate"
    Private Const Units_CN As String = "Units"
    Private Const UnitPrice_CN As String = "UnitPrice"
    Private Const TotalPrice_CN As String = "TotalPrice"


#End Region


#Region "Private variables"


    ''' <summary>
    ''' Together with mDistributionItemID, this is the query key passed to the service, so both must
    ''' be set before Load.
    ''' </summary>
    Private mSerialNo As String
    Private mDistributionItemID As Integer
    Private mDistributionItemDesc As String
    ''' <summary>
    ''' Also used as the loop variable when totals are summed, so after loading it refers to the
    ''' last item in the history.
    ''' </summary>
    Private mDistributionHistoryItem As DistributionHistoryItem = New DistributionHistoryItem
    Private mDistributionHistoryItems As DistributionHistoryItems = New DistributionHistoryItems


    'Variables for populating footer
    Private mTotal As Integer
    ''' <summary>
    ''' Built from Units times UnitPrice for each row, not from the rows' TotalPrice values.
    ''' </summary>
    Private mTotalPrice As Decimal
    Private mTotalDistQty As Decimal

#End Region

#Region "Public Properties"

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property DistributionItemID() As Integer
        Get
            Return mDistributionItemID
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemID = Value
        End Set
    End Property

    Public Property DistributionItemDesc() As String
        Get
            Return mDistributionItemDesc
        End Get
        Set(ByVal Value As String)
            mDistributionItemDesc = Value
        End Set
    End Property

    Public Property DistributionHistoryItems() As DistributionHistoryItems
        Get
            Return mDistributionHistoryItems
        End Get
        Set(ByVal Value As DistributionHistoryItems)
            mDistributionHistoryItems = Value
        End Set
    End Property

#End Region

#Region "Private methods"


    ''' <summary>
    ''' Runs once from the Load handler and must follow GetDistributionHistory, because the totals
    ''' are summed from the collection that call fills.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            Me.Text = InitialWindowTitle

            'get the DistributionhistoryItems from the database
            GetDistributionHistory()

            'Get up the Distribution History DataGrid
            For Each mDistributionHistoryItem In DistributionHistoryItems
                'Add all unit values in Units column pass accumulator value for Total
                mTotal = mTotal + mDistributionHistoryItem.Units
                ' Both values are converted to Decimal before multiplying, so for example 3 units
                ' at 2.50 add 7.50 to the total.
                mTotalPrice = mTotalPrice + CDec(mDistributionHistoryItem.Units) * CDec(mDistributionHistoryItem.UnitPrice)
                mTotalDistQty = mTotalDistQty + mDistributionHistoryItem.DistQty
            Next

            lblDistributionItemValue.Text = DistributionItemDesc
            ' The Decimal sum is implicitly converted to text for the label.
            lblDistributedQty.Text = mTotalDistQty
            ' With the custom format "$###.00", 1234.5 shows as $1234.50 and 7.5 as $7.50, with no
            ' thousands separator.
            lblTotalValue.Text = Format(mTotalPrice, "$###.00")

            AddColumnsToDataGrid()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub AddColumnsToDataGrid()

        Dim CustomerNameTableStyle As New DataGridTableStyle
        CustomerNameTableStyle.RowHeadersVisible = False
        ' For a grid bound to a list, the style applies only when MappingName matches the bound
        ' list's type name, so it must match the DistributionHistoryItems class.
        CustomerNameTableStyle.MappingName = "DistributionHistoryItems"

        GuiUtils.AddColumnToTableStyle(CustomerNameTableStyle, "Brandfooditem", "Distribution Item", 250, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(CustomerNameTableStyle, DistributionDate_CN, DistributionDate_CH, 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(CustomerNameTableStyle, Units_CN, Units_CH, 60, "", HorizontalAlignment.Left, False)
        ' The price columns use the same "$###.00" format as the footer total.
        GuiUtils.AddColumnToTableStyle(CustomerNameTableStyle, UnitPrice_CN, UnitPrice_CH, 75, "$###.00", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(CustomerNameTableStyle, TotalPrice_CN, TotalPrice_CH, 75, "$###.00", HorizontalAlignment.Left, False)
        dgDistHistory.TableStyles.Add(CustomerNameTableStyle)
        dgDistHistory.AllowSorting = True
        dgDistHistory.AllowNavigation = False

        dgDistHistory.Refresh()
        CustomerNameTableStyle = Nothing
    End Sub


#End Region

#Region "Event handlers"
    Private Sub GetDistributionHistory()
        Dim root As String
        Dim mTranslator As DRALENIA.BPDS.DataAccess.Translator
        Try
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator
            ' The collection is cleared first so that translated rows are not appended to old
            ' ones.
            mDistributionHistoryItems.Clear()
            root = ServiceInstance.DirectDistributionServices().GetDistributionHistory(SerialNo, DistributionItemID)
            ' The translator fills the existing collection object from the XML string returned by
            ' the service.
            mTranslator.fromXML(root, CType(mDistributionHistoryItems, Object))
            mTranslator = Nothing
            If mDistributionHistoryItems.Count > 0 Then
                ' Setting the data source to Nothing first makes the grid rebind to the same
                ' collection object. When no rows come back, the grid's binding is left as it was.
                Me.dgDistHistory.DataSource = Nothing
                Me.dgDistHistory.DataSource = mDistributionHistoryItems
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The wait cursor is restored in Finally, and any failure while loading is reported through
    ''' HandleException under the window title instead of escaping the handler.
    ''' </summary>
    Private Sub frmViewDistributionHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeInterface()
            'display the help file associated with this screen.
            hpDirectDistribution.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\directd.chm"
            hpDirectDistribution.SetHelpNavigator(Me, HelpNavigator.TopicId)
            hpDirectDistribution.SetHelpKeyword(Me, "800300")

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Drops the form's references to the loaded history when the window closes.
    ''' </summary>
    Private Sub frmViewDistributionHistory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mDistributionHistoryItem = Nothing
        mDistributionHistoryItems = Nothing

    End Sub
#End Region


End Class
